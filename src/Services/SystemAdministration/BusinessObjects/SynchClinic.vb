' Describes one clinic's synchronization settings as a data contract. It holds clinic and local
' agency numbers, an authorization key, a nullable disconnected flag, NDT computer and instance
' names, and insert and modify timestamps with staff Guids. Properties store and return values
' with no checks, so a modify time earlier than the insert time, or an empty key, passes through
' unchanged.
Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' The contract name and namespace pin the wire identity, and members follow in ordinal order
    ''' from AuthorizationKey to NDTInstanceNm.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DebuggerStepThrough(), _
     System.Runtime.Serialization.DataContractAttribute(Name:="SynchClinic", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
Public Class SynchClinic
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' The key is a plain string written as it is during serialization, and Nothing is sent as a
    ''' nil element.
    ''' </summary>
    Private AuthorizationKeyField As String
    ''' <summary>
    ''' A three-state flag. A VB If on it treats Nothing as False, so code that must tell unknown
    ''' from False should test HasValue first.
    ''' </summary>
    Private DisconnectedClinicInField As Nullable(Of Boolean)
    ''' <summary>
    ''' FFClinicID is an Integer and FFLocalAgencyID a Short, matching OpenClinic, and an agency
    ''' value outside the Short range fails deserialization.
    ''' </summary>
    Private FFClinicIDField As Integer
    Private FFLocalAgencyIDField As Short
    Private IDField As Guid
    Private InsertDtField As Date
    Private InsertStfpIDField As Guid
    ''' <summary>
    ''' ModifyDt and ModifyStfpID are not nullable, so a record that was never modified still
    ''' carries Date.MinValue and the default Guid unless the caller sets them.
    ''' </summary>
    Private ModifyDtField As Date
    Private ModifyStfpIDField As Guid
    ''' <summary>
    ''' Both NDT name strings are stored unchanged, with no trimming or case folding, so comparisons
    ''' against them are exact unless the caller normalizes them.
    ''' </summary>
    Private NDTComputerNmField As String
    Private NDTInstanceNmField As String

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property AuthorizationKey() As String
        Get
            Return Me.AuthorizationKeyField
        End Get
        Set(ByVal value As String)
            Me.AuthorizationKeyField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DisconnectedClinicIn() As Nullable(Of Boolean)
        Get
            Return Me.DisconnectedClinicInField
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me.DisconnectedClinicInField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property FFClinicID() As Integer
        Get
            Return Me.FFClinicIDField
        End Get
        Set(ByVal value As Integer)
            Me.FFClinicIDField = value
        End Set
    End Property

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
    Public Property InsertDt() As Date
        Get
            Return Me.InsertDtField
        End Get
        Set(ByVal value As Date)
            Me.InsertDtField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property InsertStfpID() As Guid
        Get
            Return Me.InsertStfpIDField
        End Get
        Set(ByVal value As Guid)
            Me.InsertStfpIDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ModifyDt() As Date
        Get
            Return Me.ModifyDtField
        End Get
        Set(ByVal value As Date)
            Me.ModifyDtField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ModifyStfpID() As Guid
        Get
            Return Me.ModifyStfpIDField
        End Get
        Set(ByVal value As Guid)
            Me.ModifyStfpIDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property NDTComputerNm() As String
        Get
            Return Me.NDTComputerNmField
        End Get
        Set(ByVal value As String)
            Me.NDTComputerNmField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property NDTInstanceNm() As String
        Get
            Return Me.NDTInstanceNmField
        End Get
        Set(ByVal value As String)
            Me.NDTInstanceNmField = value
        End Set
    End Property

End Class
End Namespace
