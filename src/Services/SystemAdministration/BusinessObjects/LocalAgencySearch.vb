' Holds one local agency lookup result as a data contract: a Short agency number, a Guid ID, a
' name and a status string, each a plain property over a private field.
Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' Members go on the wire in ordinal order: FFLocalAgencyID, ID, Name, Status.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="LocalAgencySearch", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class LocalAgencySearch
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' This is a Short, unlike the Integer clinic numbers elsewhere in this namespace, so values
    ''' must lie between -32768 and 32767 or deserialization fails.
    ''' </summary>
    Private FFLocalAgencyIDField As Short
    Private IDField As Guid
    Private NameField As String
    ''' <summary>
    ''' Status is free text and is not checked against any set of values.
    ''' </summary>
    Private StatusField As String

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property FFLocalAgencyID() As Short
        Get
            Return Me.FFLocalAgencyIDField
        End Get
        Set(ByVal value As Short)
            Me.FFLocalAgencyIDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ID() As Guid
        Get
            Return Me.IDField
        End Get
        Set(ByVal value As Guid)
            Me.IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Name() As String
        Get
            Return Me.NameField
        End Get
        Set(ByVal value As String)
            Me.NameField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Status() As String
        Get
            Return Me.StatusField
        End Get
        Set(ByVal value As String)
            Me.StatusField = value
        End Set
    End Property

End Class
End Namespace
