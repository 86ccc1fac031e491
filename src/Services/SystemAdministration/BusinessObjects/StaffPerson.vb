' Data contract for a StaffPerson: identity, name, contact and code strings, logon and password
' tracking values, and insert, modify and update audit values. It also carries three pairs of
' child arrays (BFPC, ClinicStaff and UserClinics), each with a second array named for deleted
' entries. Serializing one StaffPerson therefore walks nested graphs, for example StaffPerson to
' ClinicStaff to ClinicStaffRole, and StaffPerson to BFPC to BFPCDetail. Every property is a plain
' get and set over its own private field, with no validation, hashing, rotation or cross-field
' updates.
Option Infer On
Option Strict On
Option Explicit On

Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' DebuggerStepThrough makes stepping skip these accessors. The explicit contract Name and
    ''' Namespace fix the serialized identity, so changing them breaks peers bound to the old name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     DataContractAttribute(Name:="StaffPerson", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
        Public Class StaffPerson
        Inherits WICBusinessObject

        ''' <summary>
        ''' The setters keep the caller's array reference, so later edits to that array show through
        ''' the property. A missing array comes back as Nothing, not as an empty array.
        ''' </summary>
        Private BFPCDeletedListField() As BFPC
        Private BFPCListField() As BFPC
        ''' <summary>
        ''' A Byte holds 0 to 255. With Option Strict On, an Integer needs an explicit CByte, and
        ''' with default overflow checking CByte(256) throws OverflowException instead of wrapping.
        ''' </summary>
        Private CacheNrField As Byte
        ''' <summary>
        ''' By default the serializer does not preserve references. A ClinicStaff instance placed in
        ''' both this array and the deleted array is written twice and reads back as two separate
        ''' objects.
        ''' </summary>
        Private ClinicStaffDeletedListField() As ClinicStaff
        Private ClinicStaffListField() As ClinicStaff
        ''' <summary>
        ''' Stored as given, with no format check on the address.
        ''' </summary>
        Private EmailAddressField As String
        ''' <summary>
        ''' Stored and serialized exactly as assigned; this class performs no encryption, hashing or
        ''' comparison.
        ''' </summary>
        Private EncrAppPasswordField As String
        Private FirstNameField As String
        ''' <summary>
        ''' ID is a Guid, while UserID further down is a separate string, and nothing here links the
        ''' two.
        ''' </summary>
        Private IDField As Guid
        Private InsertDtField As Date
        Private InsertStfpIDField As Guid
        ''' <summary>
        ''' JobTitleCd and the other Cd properties hold raw code strings with no lookup.
        ''' </summary>
        Private JobTitleCdField As String
        ''' <summary>
        ''' LastLogonDt and its two companions are non-nullable and independent of each other. An
        ''' unset value is written as the type default, whereas the nullable LastPWChgDt group can
        ''' be sent as absent.
        ''' </summary>
        Private LastLogonDtField As DateTimeOffset
        Private LastLogonDtAsSavedField As DateTimeOffset
        Private LastLogonDtDateField As Date
        Private LastNameField As String
        Private LastNameSuffixField As String
        ''' <summary>
        ''' Reading .Value on these nullables when unset throws InvalidOperationException; HasValue
        ''' distinguishes "not set" from a real time.
        ''' </summary>
        Private LastPWChgDtField As Nullable(Of DateTimeOffset)
        Private LastPWChgDtAsSavedField As Nullable(Of DateTimeOffset)
        Private LastPWChgDtDateField As Nullable(Of Date)
        ''' <summary>
        ''' A Short holds -32768 to 32767. Under default overflow checking, CShort(40000) throws
        ''' OverflowException, so a counter incremented past 32767 fails rather than wrapping.
        ''' </summary>
        Private LogonAttemptsNrField As Short
        Private MiddleInitialField As String
        Private ModifyDtField As Date
        Private ModifyStfpIDField As Guid
        ''' <summary>
        ''' Non-nullable three-way group: PWExpirationDt keeps its offset, the Date variant drops
        ''' it, and the AsSaved copy changes only when set directly.
        ''' </summary>
        Private PWExpirationDtField As DateTimeOffset
        Private PWExpirationDtAsSavedField As DateTimeOffset
        Private PWExpirationDtDateField As Date
        ''' <summary>
        ''' PWLockedIn has two states and defaults to False. PWResetIn, being Nullable(Of Boolean),
        ''' has three: True, False, and Nothing when unset.
        ''' </summary>
        Private PWLockedInField As Boolean
        Private PWResetInField As Nullable(Of Boolean)
        ''' <summary>
        ''' Three independent strings; nothing here shifts them. To move values down one slot,
        ''' copying PrevPassword2 into PrevPassword3 before copying PrevPassword1 into PrevPassword2
        ''' keeps all three, while the reverse order overwrites the old second value.
        ''' </summary>
        Private PrevPassword1Field As String
        Private PrevPassword2Field As String
        Private PrevPassword3Field As String
        ''' <summary>
        ''' StaffTypeCd and Status are free strings; no allowed values are checked.
        ''' </summary>
        Private StaffTypeCdField As String
        Private StatusField As String
        ''' <summary>
        ''' The Update group is fully nullable, including UpdateStfpId. Its element name ends in
        ''' lowercase "Id", unlike ModifyStfpID and InsertStfpID, and element names compare
        ''' case-sensitively.
        ''' </summary>
        Private UpdateDtField As Nullable(Of DateTimeOffset)
        Private UpdateDtAsSavedField As Nullable(Of DateTimeOffset)
        Private UpdateDtDateField As Nullable(Of Date)
        Private UpdateStfpIdField As Nullable(Of Guid)
        ''' <summary>
        ''' UserClinics arrays follow the same current and deleted pairing as the BFPC and
        ''' ClinicStaff arrays, with the same reference semantics.
        ''' </summary>
        Private UserClinicsDeletedListField() As UserClinics
        Private UserClinicsListField() As UserClinics
        ''' <summary>
        ''' UserID is a plain string with no uniqueness or format check in this class.
        ''' </summary>
        Private UserIDField As String

        ''' <summary>
        ''' DataContractSerializer creates StaffPerson instances without running this constructor,
        ''' so defaults added here would not reach deserialized objects.
        ''' </summary>
        Public Sub New()
        End Sub

        <DataMemberAttribute()> _
        Public Property BFPCDeletedList() As BFPC()
            Get
                Return Me.BFPCDeletedListField
            End Get
            Set(ByVal value As BFPC())
                Me.BFPCDeletedListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property BFPCList() As BFPC()
            Get
                Return Me.BFPCListField
            End Get
            Set(ByVal value As BFPC())
                Me.BFPCListField = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning an Integer here needs an explicit conversion under Option Strict On.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property CacheNr() As Byte
            Get
                Return Me.CacheNrField
            End Get
            Set(ByVal value As Byte)
                Me.CacheNrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ClinicStaffDeletedList() As ClinicStaff()
            Get
                Return Me.ClinicStaffDeletedListField
            End Get
            Set(ByVal value As ClinicStaff())
                Me.ClinicStaffDeletedListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ClinicStaffList() As ClinicStaff()
            Get
                Return Me.ClinicStaffListField
            End Get
            Set(ByVal value As ClinicStaff())
                Me.ClinicStaffListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property EmailAddress() As String
            Get
                Return Me.EmailAddressField
            End Get
            Set(ByVal value As String)
                Me.EmailAddressField = value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the stored string unchanged.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property EncrAppPassword() As String
            Get
                Return Me.EncrAppPasswordField
            End Get
            Set(ByVal value As String)
                Me.EncrAppPasswordField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set(ByVal value As String)
                Me.FirstNameField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ID() As Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Guid)
                Me.IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(ByVal value As Date)
                Me.InsertDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property InsertStfpID() As Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set(ByVal value As Guid)
                Me.InsertStfpIDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property JobTitleCd() As String
            Get
                Return Me.JobTitleCdField
            End Get
            Set(ByVal value As String)
                Me.JobTitleCdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property LastLogonDt() As DateTimeOffset
            Get
                Return Me.LastLogonDtField
            End Get
            Set(ByVal value As DateTimeOffset)
                Me.LastLogonDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property LastLogonDtAsSaved() As DateTimeOffset
            Get
                Return Me.LastLogonDtAsSavedField
            End Get
            Set(ByVal value As DateTimeOffset)
                Me.LastLogonDtAsSavedField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property LastLogonDtDate() As Date
            Get
                Return Me.LastLogonDtDateField
            End Get
            Set(ByVal value As Date)
                Me.LastLogonDtDateField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set(ByVal value As String)
                Me.LastNameField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property LastNameSuffix() As String
            Get
                Return Me.LastNameSuffixField
            End Get
            Set(ByVal value As String)
                Me.LastNameSuffixField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property LastPWChgDt() As Nullable(Of DateTimeOffset)
            Get
                Return Me.LastPWChgDtField
            End Get
            Set(ByVal value As Nullable(Of DateTimeOffset))
                Me.LastPWChgDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property LastPWChgDtAsSaved() As Nullable(Of DateTimeOffset)
            Get
                Return Me.LastPWChgDtAsSavedField
            End Get
            Set(ByVal value As Nullable(Of DateTimeOffset))
                Me.LastPWChgDtAsSavedField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property LastPWChgDtDate() As Nullable(Of Date)
            Get
                Return Me.LastPWChgDtDateField
            End Get
            Set(ByVal value As Nullable(Of Date))
                Me.LastPWChgDtDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing in this class increments or resets this counter; it changes only when assigned.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property LogonAttemptsNr() As Short
            Get
                Return Me.LogonAttemptsNrField
            End Get
            Set(ByVal value As Short)
                Me.LogonAttemptsNrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property MiddleInitial() As String
            Get
                Return Me.MiddleInitialField
            End Get
            Set(ByVal value As String)
                Me.MiddleInitialField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set(ByVal value As Date)
                Me.ModifyDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ModifyStfpID() As Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set(ByVal value As Guid)
                Me.ModifyStfpIDField = value
            End Set
        End Property

        ''' <summary>
        ''' Members are written in ordinal order, so PWExpirationDt, PWLockedIn and PWResetIn
        ''' precede PrevPassword1, because 'W' (0x57) sorts before 'r' (0x72).
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property PWExpirationDt() As DateTimeOffset
            Get
                Return Me.PWExpirationDtField
            End Get
            Set(ByVal value As DateTimeOffset)
                Me.PWExpirationDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property PWExpirationDtAsSaved() As DateTimeOffset
            Get
                Return Me.PWExpirationDtAsSavedField
            End Get
            Set(ByVal value As DateTimeOffset)
                Me.PWExpirationDtAsSavedField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property PWExpirationDtDate() As Date
            Get
                Return Me.PWExpirationDtDateField
            End Get
            Set(ByVal value As Date)
                Me.PWExpirationDtDateField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property PWLockedIn() As Boolean
            Get
                Return Me.PWLockedInField
            End Get
            Set(ByVal value As Boolean)
                Me.PWLockedInField = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning Nothing clears the flag back to its unset state rather than to False.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property PWResetIn() As Nullable(Of Boolean)
            Get
                Return Me.PWResetInField
            End Get
            Set(ByVal value As Nullable(Of Boolean))
                Me.PWResetInField = value
            End Set
        End Property

        ''' <summary>
        ''' PrevPassword1 through PrevPassword3 are serialized with the rest of the object whenever
        ''' a StaffPerson is sent.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property PrevPassword1() As String
            Get
                Return Me.PrevPassword1Field
            End Get
            Set(ByVal value As String)
                Me.PrevPassword1Field = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property PrevPassword2() As String
            Get
                Return Me.PrevPassword2Field
            End Get
            Set(ByVal value As String)
                Me.PrevPassword2Field = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property PrevPassword3() As String
            Get
                Return Me.PrevPassword3Field
            End Get
            Set(ByVal value As String)
                Me.PrevPassword3Field = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property StaffTypeCd() As String
            Get
                Return Me.StaffTypeCdField
            End Get
            Set(ByVal value As String)
                Me.StaffTypeCdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As String)
                Me.StatusField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property UpdateDt() As Nullable(Of DateTimeOffset)
            Get
                Return Me.UpdateDtField
            End Get
            Set(ByVal value As Nullable(Of DateTimeOffset))
                Me.UpdateDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property UpdateDtAsSaved() As Nullable(Of DateTimeOffset)
            Get
                Return Me.UpdateDtAsSavedField
            End Get
            Set(ByVal value As Nullable(Of DateTimeOffset))
                Me.UpdateDtAsSavedField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property UpdateDtDate() As Nullable(Of Date)
            Get
                Return Me.UpdateDtDateField
            End Get
            Set(ByVal value As Nullable(Of Date))
                Me.UpdateDtDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable(Of Guid) lets this be sent as absent, unlike the non-nullable InsertStfpID and
        ''' ModifyStfpID.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property UpdateStfpId() As Nullable(Of Guid)
            Get
                Return Me.UpdateStfpIdField
            End Get
            Set(ByVal value As Nullable(Of Guid))
                Me.UpdateStfpIdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property UserClinicsDeletedList() As UserClinics()
            Get
                Return Me.UserClinicsDeletedListField
            End Get
            Set(ByVal value As UserClinics())
                Me.UserClinicsDeletedListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property UserClinicsList() As UserClinics()
            Get
                Return Me.UserClinicsListField
            End Get
            Set(ByVal value As UserClinics())
                Me.UserClinicsListField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name is "UserID" as spelled, and ordinal ordering places it last among this
        ''' class's members.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property UserID() As String
            Get
                Return Me.UserIDField
            End Get
            Set(ByVal value As String)
                Me.UserIDField = value
            End Set
        End Property

    End Class
End Namespace
