' Bundles one laptop initialization record as a data contract. It carries authorization and
' initial validation keys, an environment-variables string, expiry and validation dates, a status
' string, a reset flag, several FF integer identifiers, FINr and Guid keys. Each property only
' reads or writes its private field, so no rule ties expiry to validation, status to the keys, or
' ResetKeys to any key value, and callers must keep these consistent themselves.
Imports System.Runtime.Serialization
Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' The contract name and namespace are fixed here and must match the peer, while the order in
    ''' which the attributes are listed has no effect.
    ''' </summary>
    <DebuggerStepThrough(), _
     DataContract(Name:="LaptopInitialization", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class LaptopInitialization
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' Both key fields are plain strings with no length or format check, and they are written to
    ''' the wire as they are whenever the object is serialized.
    ''' </summary>
    Private AuthorizationKeyField As String
    Private EnvVariablesField As String
    ''' <summary>
    ''' ExpireDt is a non-nullable Date, so an unset expiry reads as Date.MinValue and is still
    ''' serialized. ValidationDt is nullable and can be truly absent.
    ''' </summary>
    Private ExpireDtField As Date
    ''' <summary>
    ''' The FF and FINr Integer fields default to 0, so a 0 may mean either not set or a real value
    ''' of 0.
    ''' </summary>
    Private FFErrorIDField As Integer
    Private FFFamilyIDField As Integer
    Private FFMemberIDField As Integer
    Private FINrField As Integer
    Private IDField As Guid
    Private InitialValidationKeyField As String
    Private InsertDtField As Date
    Private InsertStfpIDField As Guid
    Private LAP_IDField As Guid
    ''' <summary>
    ''' Nullable(Of Boolean) has three states: True, False and Nothing, the last sent as nil. A VB
    ''' If on it treats Nothing as False, so test HasValue first where unknown matters.
    ''' </summary>
    Private ResetKeysField As Nullable(Of Boolean)
    ''' <summary>
    ''' Status is free text, and no set of allowed values is enforced here.
    ''' </summary>
    Private StatusField As String
    Private ValidationDtField As Nullable(Of Date)

    <DataMember()> _
    Public Property AuthorizationKey() As String
        Get
            Return Me.AuthorizationKeyField
        End Get
        Set(ByVal value As String)
            Me.AuthorizationKeyField = value
        End Set
    End Property

    <DataMember()> _
    Public Property EnvVariables() As String
        Get
            Return Me.EnvVariablesField
        End Get
        Set(ByVal value As String)
            Me.EnvVariablesField = value
        End Set
    End Property

    <DataMember()> _
    Public Property ExpireDt() As Date
        Get
            Return Me.ExpireDtField
        End Get
        Set(ByVal value As Date)
            Me.ExpireDtField = value
        End Set
    End Property

    <DataMember()> _
    Public Property FFErrorID() As Integer
        Get
            Return Me.FFErrorIDField
        End Get
        Set(ByVal value As Integer)
            Me.FFErrorIDField = value
        End Set
    End Property

    <DataMember()> _
    Public Property FFFamilyID() As Integer
        Get
            Return Me.FFFamilyIDField
        End Get
        Set(ByVal value As Integer)
            Me.FFFamilyIDField = value
        End Set
    End Property

    <DataMember()> _
    Public Property FFMemberID() As Integer
        Get
            Return Me.FFMemberIDField
        End Get
        Set(ByVal value As Integer)
            Me.FFMemberIDField = value
        End Set
    End Property

    <DataMember()> _
    Public Property FINr() As Integer
        Get
            Return Me.FINrField
        End Get
        Set(ByVal value As Integer)
            Me.FINrField = value
        End Set
    End Property

    <DataMember()> _
    Public Property ID() As Guid
        Get
            Return Me.IDField
        End Get
        Set(ByVal value As Guid)
            Me.IDField = value
        End Set
    End Property

    <DataMember()> _
    Public Property InitialValidationKey() As String
        Get
            Return Me.InitialValidationKeyField
        End Get
        Set(ByVal value As String)
            Me.InitialValidationKeyField = value
        End Set
    End Property

    <DataMember()> _
    Public Property InsertDt() As Date
        Get
            Return Me.InsertDtField
        End Get
        Set(ByVal value As Date)
            Me.InsertDtField = value
        End Set
    End Property

    <DataMember()> _
    Public Property InsertStfpID() As Guid
        Get
            Return Me.InsertStfpIDField
        End Get
        Set(ByVal value As Guid)
            Me.InsertStfpIDField = value
        End Set
    End Property

    <DataMember()> _
    Public Property LAP_ID() As Guid
        Get
            Return Me.LAP_IDField
        End Get
        Set(ByVal value As Guid)
            Me.LAP_IDField = value
        End Set
    End Property

    <DataMember()> _
    Public Property ResetKeys() As Nullable(Of Boolean)
        Get
            Return Me.ResetKeysField
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me.ResetKeysField = value
        End Set
    End Property

    <DataMember()> _
    Public Property Status() As String
        Get
            Return Me.StatusField
        End Get
        Set(ByVal value As String)
            Me.StatusField = value
        End Set
    End Property

    <DataMember()> _
    Public Property ValidationDt() As Nullable(Of Date)
        Get
            Return Me.ValidationDtField
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me.ValidationDtField = value
        End Set
    End Property

End Class
End Namespace
