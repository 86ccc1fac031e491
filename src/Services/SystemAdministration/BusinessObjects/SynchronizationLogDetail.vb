Namespace Services.SystemAdministration.BusinessObjects
''' <summary>
''' Every member is nullable or a reference type, so any of them may arrive unset.
''' </summary>
<DebuggerStepThrough(), _
 System.Runtime.Serialization.DataContractAttribute(Name:="SynchronizationLogDetail", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class SynchronizationLogDetail
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' Dt is a Date and keeps only its Kind, not a UTC offset.
    ''' </summary>
    Private DtField As Nullable(Of Date)
    ''' <summary>
    ''' EventMessage and MessageType are free strings; nothing here limits MessageType to a set of
    ''' values, so comparisons on it must allow for Nothing and unexpected text.
    ''' </summary>
    Private EventMessageField As String
    ''' <summary>
    ''' LS_ID is a Nullable(Of Guid); check HasValue before reading Value, which throws when unset.
    ''' </summary>
    Private LS_IDField As Nullable(Of Guid)
    Private MessageTypeField As String

    ''' <summary>
    ''' Comparing two Dt values compares ticks only and ignores Kind, so mixing local and UTC dates
    ''' gives the wrong order unless they are converted first.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Dt() As Nullable(Of Date)
        Get
            Return Me.DtField
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me.DtField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EventMessage() As String
        Get
            Return Me.EventMessageField
        End Get
        Set(ByVal value As String)
            Me.EventMessageField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property LS_ID() As Nullable(Of Guid)
        Get
            Return Me.LS_IDField
        End Get
        Set(ByVal value As Nullable(Of Guid))
            ' Setters store values as given with no checks; because every member is nullable, a
            ' message that omits one leaves it Nothing rather than a default value.
            Me.LS_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property MessageType() As String
        Get
            Return Me.MessageTypeField
        End Get
        Set(ByVal value As String)
            Me.MessageTypeField = value
        End Set
    End Property

End Class
End Namespace
