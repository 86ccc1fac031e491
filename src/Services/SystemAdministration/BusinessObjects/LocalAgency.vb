' Holds local agency and clinic data as two plain serializable carriers, LocalAgency and
' ClinicList, that only store values. Every property reads or writes exactly one private backing
' field, with no validation, defaulting or change tracking. A LocalAgency carries ClinicList
' objects in two arrays, so an agency and its clinics travel as one serialized graph. The
' DataContract and DataMember attributes fix the wire shape, so renaming a property, the contract
' Name or its Namespace changes the message the other endpoint must read. No call order is
' required: a new object is usable at once, with each field at its type default.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization
Imports WicBase = TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

  ''' <summary>
  ''' Step Into in the debugger passes over these accessors. Members that set no Order are written
  ''' after the base class's members, in ordinal name order. That is why FFLocalAgencyID precedes
  ''' FaxAreaCode: uppercase F (0x46) sorts before lowercase a (0x61). A new property therefore
  ''' slots into that order rather than going at the end.
  ''' </summary>
  <DebuggerStepThrough()> _
  <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
  <DataContract(Name:="LocalAgency", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
  Public Class LocalAgency
    Inherits WicBase.WICBusinessObject

    Private AttentionNmField As String

    ''' <summary>
    ''' Nullable, so it has three states: True, False, or Nothing when never set or absent from an
    ''' incoming message. A VB If treats Nothing as False, but converting Nothing to Boolean throws
    ''' InvalidOperationException, so readers need GetValueOrDefault or HasValue.
    ''' </summary>
    Private BFPCInField As System.Nullable(Of Boolean)

    Private BusinessAreaCodeField As String

    ''' <summary>
    ''' The business phone is split across area code, number and extension, all strings with no
    ''' format or length enforced here, so both 555 and (555) are accepted as an area code.
    ''' </summary>
    Private BusinessPhoneExtField As String

    Private BusinessPhoneNrField As String

    Private CityField As String

    ''' <summary>
    ''' The setter stores the array reference it is given, not a copy, so element changes made later
    ''' through the caller's array are visible here. Nothing and an empty array are distinct: the
    ''' serializer writes Nothing as a nil element and an empty array as an element with no items.
    ''' </summary>
    Private ClinicListDeletedListField() As ClinicList

    ''' <summary>
    ''' Kept apart from ClinicListDeletedList; this class does not stop the same ClinicList object
    ''' from appearing in both arrays, or one array from holding duplicates.
    ''' </summary>
    Private ClinicListListField() As ClinicList

    Private ContactNmField As String

    Private ContactTitleField As String

    Private CountyNmField As String

    Private EmailAddressField As String

    ''' <summary>
    ''' Short covers -32768 to 32767. In a caller's file with Option Strict Off, converting a wider
    ''' number such as the Integer 40000 compiles but throws OverflowException at run time.
    ''' </summary>
    Private FFLocalAgencyIDField As Short

    Private FaxAreaCodeField As String

    Private FaxPhoneNumberField As String

    ''' <summary>
    ''' Guid.Empty until assigned; nothing in this class creates a new Guid, so two new LocalAgency
    ''' objects share the same empty ID until a caller sets one.
    ''' </summary>
    Private IDField As System.Guid

    ''' <summary>
    ''' The Insert and Modify date and Guid pairs are plain values that nothing here stamps. An
    ''' unset Date holds DateTime.MinValue, which is also what a reader gets when the message omits
    ''' the member.
    ''' </summary>
    Private InsertDtField As Date

    Private InsertStfpIDField As System.Guid

    Private ModifyDtField As Date

    Private ModifyStfpIDField As System.Guid

    Private NameField As String

    Private POBoxField As String

    Private RetailCoordinatorField As String

    Private StateField As String

    Private StatusField As String

    Private StreetAddrLine1Field As String

    Private StreetAddrLine2Field As String

    Private SuiteField As String

    ''' <summary>
    ''' Kept as String so leading zeros survive: a ZIP of 01234 stays five characters, where an
    ''' Integer would hold 1234.
    ''' </summary>
    Private ZipCodeField As String

    Private ZipPlus4Field As String

    <DataMember()> _
    Public Property AttentionNm() As String
      Get
        Return Me.AttentionNmField
      End Get
      Set(value As String)
        Me.AttentionNmField = value
      End Set
    End Property

    <DataMember()> _
    Public Property BFPCIn() As System.Nullable(Of Boolean)
      Get
        Return Me.BFPCInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.BFPCInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property BusinessAreaCode() As String
      Get
        Return Me.BusinessAreaCodeField
      End Get
      Set(value As String)
        Me.BusinessAreaCodeField = value
      End Set
    End Property

    <DataMember()> _
    Public Property BusinessPhoneExt() As String
      Get
        Return Me.BusinessPhoneExtField
      End Get
      Set(value As String)
        Me.BusinessPhoneExtField = value
      End Set
    End Property

    <DataMember()> _
    Public Property BusinessPhoneNr() As String
      Get
        Return Me.BusinessPhoneNrField
      End Get
      Set(value As String)
        Me.BusinessPhoneNrField = value
      End Set
    End Property

    <DataMember()> _
    Public Property City() As String
      Get
        Return Me.CityField
      End Get
      Set(value As String)
        Me.CityField = value
      End Set
    End Property

    ''' <summary>
    ''' Returns the stored array itself, so a caller can replace elements in place without going
    ''' through the setter; the same holds for ClinicListList.
    ''' </summary>
    <DataMember()> _
    Public Property ClinicListDeletedList() As ClinicList()
      Get
        Return Me.ClinicListDeletedListField
      End Get
      Set(value() As ClinicList)
        Me.ClinicListDeletedListField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ClinicListList() As ClinicList()
      Get
        Return Me.ClinicListListField
      End Get
      Set(value() As ClinicList)
        Me.ClinicListListField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ContactNm() As String
      Get
        Return Me.ContactNmField
      End Get
      Set(value As String)
        Me.ContactNmField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ContactTitle() As String
      Get
        Return Me.ContactTitleField
      End Get
      Set(value As String)
        Me.ContactTitleField = value
      End Set
    End Property

    <DataMember()> _
    Public Property CountyNm() As String
      Get
        Return Me.CountyNmField
      End Get
      Set(value As String)
        Me.CountyNmField = value
      End Set
    End Property

    <DataMember()> _
    Public Property EmailAddress() As String
      Get
        Return Me.EmailAddressField
      End Get
      Set(value As String)
        Me.EmailAddressField = value
      End Set
    End Property

    ''' <summary>
    ''' ClinicList carries a field of the same name and Short type, so the two compare without
    ''' conversion; this class does not copy its value into its ClinicList items.
    ''' </summary>
    <DataMember()> _
    Public Property FFLocalAgencyID() As Short
      Get
        Return Me.FFLocalAgencyIDField
      End Get
      Set(value As Short)
        Me.FFLocalAgencyIDField = value
      End Set
    End Property

    <DataMember()> _
    Public Property FaxAreaCode() As String
      Get
        Return Me.FaxAreaCodeField
      End Get
      Set(value As String)
        Me.FaxAreaCodeField = value
      End Set
    End Property

    <DataMember()> _
    Public Property FaxPhoneNumber() As String
      Get
        Return Me.FaxPhoneNumberField
      End Get
      Set(value As String)
        Me.FaxPhoneNumberField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ID() As System.Guid
      Get
        Return Me.IDField
      End Get
      Set(value As System.Guid)
        Me.IDField = value
      End Set
    End Property

    <DataMember()> _
    Public Property InsertDt() As Date
      Get
        Return Me.InsertDtField
      End Get
      Set(value As Date)
        Me.InsertDtField = value
      End Set
    End Property

    <DataMember()> _
    Public Property InsertStfpID() As System.Guid
      Get
        Return Me.InsertStfpIDField
      End Get
      Set(value As System.Guid)
        Me.InsertStfpIDField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ModifyDt() As Date
      Get
        Return Me.ModifyDtField
      End Get
      Set(value As Date)
        Me.ModifyDtField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ModifyStfpID() As System.Guid
      Get
        Return Me.ModifyStfpIDField
      End Get
      Set(value As System.Guid)
        Me.ModifyStfpIDField = value
      End Set
    End Property

    <DataMember()> _
    Public Property Name() As String
      Get
        Return Me.NameField
      End Get
      Set(value As String)
        Me.NameField = value
      End Set
    End Property

    <DataMember()> _
    Public Property POBox() As String
      Get
        Return Me.POBoxField
      End Get
      Set(value As String)
        Me.POBoxField = value
      End Set
    End Property

    <DataMember()> _
    Public Property RetailCoordinator() As String
      Get
        Return Me.RetailCoordinatorField
      End Get
      Set(value As String)
        Me.RetailCoordinatorField = value
      End Set
    End Property

    <DataMember()> _
    Public Property State() As String
      Get
        Return Me.StateField
      End Get
      Set(value As String)
        Me.StateField = value
      End Set
    End Property

    <DataMember()> _
    Public Property Status() As String
      Get
        Return Me.StatusField
      End Get
      Set(value As String)
        Me.StatusField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StreetAddrLine1() As String
      Get
        Return Me.StreetAddrLine1Field
      End Get
      Set(value As String)
        Me.StreetAddrLine1Field = value
      End Set
    End Property

    <DataMember()> _
    Public Property StreetAddrLine2() As String
      Get
        Return Me.StreetAddrLine2Field
      End Get
      Set(value As String)
        Me.StreetAddrLine2Field = value
      End Set
    End Property

    <DataMember()> _
    Public Property Suite() As String
      Get
        Return Me.SuiteField
      End Get
      Set(value As String)
        Me.SuiteField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ZipCode() As String
      Get
        Return Me.ZipCodeField
      End Get
      Set(value As String)
        Me.ZipCodeField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ZipPlus4() As String
      Get
        Return Me.ZipPlus4Field
      End Get
      Set(value As String)
        Me.ZipPlus4Field = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Describes one clinic with no reference back to a LocalAgency object. The link is carried only
  ''' as values (LA_ID, FFLocalAgencyID, LocalAgencyName), and nothing here checks them against the
  ''' agency whose arrays hold the item. A change to the agency's Name is therefore not reflected in
  ''' LocalAgencyName unless a caller sets it.
  ''' </summary>
  <DebuggerStepThrough()> _
  <DataContract(Name:="ClinicList", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
  <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
  Public Class ClinicList
    Inherits WicBase.WICBusinessObject

    ''' <summary>
    ''' Plain Boolean, unlike the nullable flags below, so an unset or omitted value reads as False
    ''' and cannot be told apart from an explicit False.
    ''' </summary>
    Private AllowLogonInField As Boolean

    Private AltitudeCdField As String

    Private AutoDialerInField As Boolean

    Private DisconnectedClinicInField As System.Nullable(Of Boolean)

    ''' <summary>
    ''' Integer, wider than the Short FFLocalAgencyID, so clinic numbers above 32767 fit here where
    ''' agency numbers would not.
    ''' </summary>
    Private FFClinicIDField As Integer

    Private FFLocalAgencyIDField As Short

    ''' <summary>
    ''' Nothing means no number and is distinct from 0; HasValue tells them apart.
    ''' </summary>
    Private FiIssuedNrField As System.Nullable(Of Integer)

    Private IDField As System.Guid

    Private InventoryPointInField As System.Nullable(Of Boolean)

    ''' <summary>
    ''' Same Guid type as LocalAgency.ID but not nullable, so an unset value is Guid.Empty rather
    ''' than Nothing.
    ''' </summary>
    Private LA_IDField As System.Guid

    Private LocalAgencyNameField As String

    Private NDTComputerNmField As String

    Private NDTInstanceNmField As String

    Private NameField As String

    Private ScalesUsedCdField As String

    ''' <summary>
    ''' Nullable Short: Nothing and 0 are different states, and a set value lies between -32768 and
    ''' 32767.
    ''' </summary>
    Private ScheduleIntervalNrField As System.Nullable(Of Short)

    Private SeparateSnapshotInField As Boolean

    ''' <summary>
    ''' StatusEffectiveDt, StatusEffectiveDtAsSaved and StatusEffectiveDtDate are three independent
    ''' fields. Each setter writes only its own field, so the caller keeps them consistent. They can
    ''' disagree by a day: 23:30 at offset -05:00 is 04:30 UTC the next day, so a Date taken from
    ''' the UTC form differs from one taken from the local form.
    ''' </summary>
    Private StatusEffectiveDtField As DateTimeOffset

    Private StatusEffectiveDtAsSavedField As DateTimeOffset

    ''' <summary>
    ''' Date has no offset, so filling it from either DateTimeOffset field drops the offset unless
    ''' the caller picks local or UTC first.
    ''' </summary>
    Private StatusEffectiveDtDateField As Date

    ''' <summary>
    ''' Each End field is nullable on its own, so StatusEndDt may hold a value while StatusEndDtDate
    ''' is Nothing. In VB, comparing a DateTimeOffset with Nothing yields Nothing, which If treats
    ''' as False.
    ''' </summary>
    Private StatusEndDtField As System.Nullable(Of DateTimeOffset)

    Private StatusEndDtAsSavedField As System.Nullable(Of DateTimeOffset)

    Private StatusEndDtDateField As System.Nullable(Of Date)

    <DataMember()> _
    Public Property AllowLogonIn() As Boolean
      Get
        Return Me.AllowLogonInField
      End Get
      Set(value As Boolean)
        Me.AllowLogonInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property AltitudeCd() As String
      Get
        Return Me.AltitudeCdField
      End Get
      Set(value As String)
        Me.AltitudeCdField = value
      End Set
    End Property

    <DataMember()> _
    Public Property AutoDialerIn() As Boolean
      Get
        Return Me.AutoDialerInField
      End Get
      Set(value As Boolean)
        Me.AutoDialerInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property DisconnectedClinicIn() As System.Nullable(Of Boolean)
      Get
        Return Me.DisconnectedClinicInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.DisconnectedClinicInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property FFClinicID() As Integer
      Get
        Return Me.FFClinicIDField
      End Get
      Set(value As Integer)
        Me.FFClinicIDField = value
      End Set
    End Property

    <DataMember()> _
    Public Property FFLocalAgencyID() As Short
      Get
        Return Me.FFLocalAgencyIDField
      End Get
      Set(value As Short)
        Me.FFLocalAgencyIDField = value
      End Set
    End Property

    <DataMember()> _
    Public Property FiIssuedNr() As System.Nullable(Of Integer)
      Get
        Return Me.FiIssuedNrField
      End Get
      Set(value As System.Nullable(Of Integer))
        Me.FiIssuedNrField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ID() As System.Guid
      Get
        Return Me.IDField
      End Get
      Set(value As System.Guid)
        Me.IDField = value
      End Set
    End Property

    <DataMember()> _
    Public Property InventoryPointIn() As System.Nullable(Of Boolean)
      Get
        Return Me.InventoryPointInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.InventoryPointInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property LA_ID() As System.Guid
      Get
        Return Me.LA_IDField
      End Get
      Set(value As System.Guid)
        Me.LA_IDField = value
      End Set
    End Property

    <DataMember()> _
    Public Property LocalAgencyName() As String
      Get
        Return Me.LocalAgencyNameField
      End Get
      Set(value As String)
        Me.LocalAgencyNameField = value
      End Set
    End Property

    <DataMember()> _
    Public Property NDTComputerNm() As String
      Get
        Return Me.NDTComputerNmField
      End Get
      Set(value As String)
        Me.NDTComputerNmField = value
      End Set
    End Property

    <DataMember()> _
    Public Property NDTInstanceNm() As String
      Get
        Return Me.NDTInstanceNmField
      End Get
      Set(value As String)
        Me.NDTInstanceNmField = value
      End Set
    End Property

    <DataMember()> _
    Public Property Name() As String
      Get
        Return Me.NameField
      End Get
      Set(value As String)
        Me.NameField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ScalesUsedCd() As String
      Get
        Return Me.ScalesUsedCdField
      End Get
      Set(value As String)
        Me.ScalesUsedCdField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ScheduleIntervalNr() As System.Nullable(Of Short)
      Get
        Return Me.ScheduleIntervalNrField
      End Get
      Set(value As System.Nullable(Of Short))
        Me.ScheduleIntervalNrField = value
      End Set
    End Property

    <DataMember()> _
    Public Property SeparateSnapshotIn() As Boolean
      Get
        Return Me.SeparateSnapshotInField
      End Get
      Set(value As Boolean)
        Me.SeparateSnapshotInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StatusEffectiveDt() As DateTimeOffset
      Get
        Return Me.StatusEffectiveDtField
      End Get
      Set(value As DateTimeOffset)
        Me.StatusEffectiveDtField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StatusEffectiveDtAsSaved() As DateTimeOffset
      Get
        Return Me.StatusEffectiveDtAsSavedField
      End Get
      Set(value As DateTimeOffset)
        Me.StatusEffectiveDtAsSavedField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StatusEffectiveDtDate() As Date
      Get
        Return Me.StatusEffectiveDtDateField
      End Get
      Set(value As Date)
        Me.StatusEffectiveDtDateField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StatusEndDt() As System.Nullable(Of DateTimeOffset)
      Get
        Return Me.StatusEndDtField
      End Get
      Set(value As System.Nullable(Of DateTimeOffset))
        Me.StatusEndDtField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StatusEndDtAsSaved() As System.Nullable(Of DateTimeOffset)
      Get
        Return Me.StatusEndDtAsSavedField
      End Get
      Set(value As System.Nullable(Of DateTimeOffset))
        Me.StatusEndDtAsSavedField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StatusEndDtDate() As System.Nullable(Of Date)
      Get
        Return Me.StatusEndDtDateField
      End Get
      Set(value As System.Nullable(Of Date))
        Me.StatusEndDtDateField = value
      End Set
    End Property
  End Class
End Namespace
