' Describes one clinic as a data contract sent between service and client: identity, contact and
' address text, scheduling and dialer settings, audit stamps, status dates and two arrays of
' FamilyClinic records. Each private field backs one public property marked as a data member, and
' every accessor passes the value straight through with no validation or conversion. Nullable
' value types mark settings that may be absent, while the other value types always serialize some
' value, even when nobody set one.
Option Explicit On
Option Strict On
Option Infer Off

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

	''' <summary>
	''' DebuggerStepThrough makes step-into pass over these accessors. The Name and Namespace
	''' strings form the wire identity of the contract, so changing either makes messages unreadable
	''' to peers still using the old values.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
		DataContract(Name:="Clinic", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
		DebuggerStepThrough()> _
	Public Class Clinic
		Inherits WICBusinessObject

#Region "Attributes"

		''' <summary>
		''' Nullable Byte: Nothing means no count was supplied. A supplied count must fit 0 to 255,
		''' so CByte(300) throws an OverflowException before anything is stored.
		''' </summary>
		Private _ADDaysNr As Byte?
		Private _ADFutureApptIn As Boolean
		Private _ADMissedApptIn As Boolean
		Private _AllowLogonIn As Boolean
		Private _AltitudeCd As String
		Private _AttentionNm As String
		Private _AuthorizationKey As String
		Private _AutoDialerIn As Boolean
		''' <summary>
		''' Boolean? has three states, so callers must treat Nothing separately from False. The
		''' plain Boolean fields around it can only be True or False.
		''' </summary>
		Private _DisconnectedClinicIn As Boolean?
		''' <summary>
		''' DateTimeOffset keeps the UTC offset with the moment, so a value such as 08:00 at -05:00
		''' round-trips with its offset intact.
		''' </summary>
		Private _EBTStartDt As DateTimeOffset?
		Private _EmailAddress As String
		''' <summary>
		''' The two numeric identifiers have different widths. Int32 allows about plus or minus 2.1
		''' billion, while the Int16 value below stops at 32767, so 40000 cannot be assigned to it
		''' without an OverflowException.
		''' </summary>
		Private _FFClinicID As Int32
		Private _FFLocalAgencyID As Int16
		''' <summary>
		''' Two arrays of the same element type travel side by side. Nothing here keeps an element
		''' out of both, and either may be Nothing when no array was set or sent.
		''' </summary>
		Private _FamilyClinicDeletedList() As FamilyClinic
		Private _FamilyClinicList() As FamilyClinic
		Private _FaxAreaCode As String
		Private _FaxPhoneNumber As String
		Private _FiIssuedNr As Int32?
		Private _ID As Guid
		''' <summary>
		''' Date holds no offset, so converting these stamps to or from the DateTimeOffset members
		''' must pick one. For example, 23:30 at -05:00 lands on the next calendar day in UTC.
		''' </summary>
		Private _InsertDt As Date
		Private _InsertStfpID As Guid
		Private _InventoryPointIn As Boolean?
		Private _LA_ID As Guid
		Private _ModifyDt As Date
		Private _ModifyStfpID As Guid
		Private _NDTComputerNm As String
		Private _NDTInstanceNm As String
		Private _NDTLastSyncDate As DateTimeOffset?
		Private _Name As String
		Private _PhoneAreaCode As String
		Private _PhoneExt As String
		Private _PhoneNr As String
		Private _PhysicalCity As String
		Private _PhysicalCountyNm As String
		Private _PhysicalState As String
		Private _PhysicalStreetAddrLine1 As String
		Private _PhysicalStreetAddrLine2 As String
		Private _PhysicalSuite As String
		Private _PhysicalZipCode As String
		Private _PhysicalZipPlus4 As String
		Private _ScalesUsedCd As String
		Private _ScheduleIntervalNr As Int16?
		Private _SeparateSnapshotIn As Boolean
		''' <summary>
		''' Nothing in this class checks that StatusEndDt, when set, falls after StatusEffectiveDt.
		''' </summary>
		Private _StatusEffectiveDt As DateTimeOffset
		Private _StatusEndDt As DateTimeOffset?

#End Region

#Region "Attribute Accessors"

		''' <summary>
		''' Without an explicit Name or Order, each data member is written under its property name,
		''' and DataContractSerializer orders members by ordinal name comparison. Renaming a
		''' property therefore changes both its element name and its position in the message.
		''' </summary>
		<DataMember()> _
		Public Property ADDaysNr() As Byte?
			Get
				Return _ADDaysNr
			End Get
			Set(ByVal value As Byte?)
				_ADDaysNr = value
			End Set
		End Property

		<DataMember()> _
		Public Property ADFutureApptIn() As Boolean
			Get
				Return _ADFutureApptIn
			End Get
			Set(ByVal value As Boolean)
				_ADFutureApptIn = value
			End Set
		End Property

		<DataMember()> _
		Public Property ADMissedApptIn() As Boolean
			Get
				Return _ADMissedApptIn
			End Get
			Set(ByVal value As Boolean)
				_ADMissedApptIn = value
			End Set
		End Property

		<DataMember()> _
		Public Property AllowLogonIn() As Boolean
			Get
				Return _AllowLogonIn
			End Get
			Set(ByVal value As Boolean)
				_AllowLogonIn = value
			End Set
		End Property

		<DataMember()> _
		Public Property AltitudeCd() As String
			Get
				Return _AltitudeCd
			End Get
			Set(ByVal value As String)
				_AltitudeCd = value
			End Set
		End Property

		<DataMember()> _
		Public Property AttentionNm() As String
			Get
				Return _AttentionNm
			End Get
			Set(ByVal value As String)
				_AttentionNm = value
			End Set
		End Property

		<DataMember()> _
		Public Property AuthorizationKey() As String
			Get
				Return _AuthorizationKey
			End Get
			Set(ByVal value As String)
				_AuthorizationKey = value
			End Set
		End Property

		<DataMember()> _
		Public Property AutoDialerIn() As Boolean
			Get
				Return _AutoDialerIn
			End Get
			Set(ByVal value As Boolean)
				_AutoDialerIn = value
			End Set
		End Property

		<DataMember()> _
		Public Property DisconnectedClinicIn() As Boolean?
			Get
				Return _DisconnectedClinicIn
			End Get
			Set(ByVal value As Boolean?)
				_DisconnectedClinicIn = value
			End Set
		End Property

		<DataMember()> _
		Public Property EBTStartDt() As DateTimeOffset?
			Get
				Return _EBTStartDt
			End Get
			Set(ByVal value As DateTimeOffset?)
				_EBTStartDt = value
			End Set
		End Property

		<DataMember()> _
		Public Property EmailAddress() As String
			Get
				Return _EmailAddress
			End Get
			Set(ByVal value As String)
				_EmailAddress = value
			End Set
		End Property

		''' <summary>
		''' Under that ordinal ordering, FFClinicID is written before FamilyClinicDeletedList,
		''' because uppercase F (0x46) sorts before lowercase a (0x61).
		''' </summary>
		<DataMember()> _
		Public Property FFClinicID() As Int32
			Get
				Return _FFClinicID
			End Get
			Set(ByVal value As Int32)
				_FFClinicID = value
			End Set
		End Property

		<DataMember()> _
		Public Property FFLocalAgencyID() As Int16
			Get
				Return _FFLocalAgencyID
			End Get
			Set(ByVal value As Int16)
				_FFLocalAgencyID = value
			End Set
		End Property

		<DataMember()> _
		Public Property FamilyClinicDeletedList() As FamilyClinic()
			Get
				' Returns the stored array itself, not a copy, so a caller that changes an element
				' changes what this object will serialize.
				Return _FamilyClinicDeletedList
			End Get
			Set(ByVal value() As FamilyClinic)
				' Keeps the caller's array reference, so later changes the caller makes to that
				' array show up here. Assigning Nothing clears the list.
				_FamilyClinicDeletedList = value
			End Set
		End Property

		<DataMember()> _
		Public Property FamilyClinicList() As FamilyClinic()
			Get
				Return _FamilyClinicList
			End Get
			Set(ByVal value() As FamilyClinic)
				_FamilyClinicList = value
			End Set
		End Property

		<DataMember()> _
		Public Property FaxAreaCode() As String
			Get
				Return _FaxAreaCode
			End Get
			Set(ByVal value As String)
				_FaxAreaCode = value
			End Set
		End Property

		<DataMember()> _
		Public Property FaxPhoneNumber() As String
			Get
				Return _FaxPhoneNumber
			End Get
			Set(ByVal value As String)
				_FaxPhoneNumber = value
			End Set
		End Property

		<DataMember()> _
		Public Property FiIssuedNr() As Int32?
			Get
				Return _FiIssuedNr
			End Get
			Set(ByVal value As Int32?)
				_FiIssuedNr = value
			End Set
		End Property

		<DataMember()> _
		Public Property ID() As Guid
			Get
				Return _ID
			End Get
			Set(ByVal value As Guid)
				_ID = value
			End Set
		End Property

		<DataMember()> _
		Public Property InsertDt() As Date
			Get
				Return _InsertDt
			End Get
			Set(ByVal value As Date)
				_InsertDt = value
			End Set
		End Property

		<DataMember()> _
		Public Property InsertStfpID() As Guid
			Get
				Return _InsertStfpID
			End Get
			Set(ByVal value As Guid)
				_InsertStfpID = value
			End Set
		End Property

		<DataMember()> _
		Public Property InventoryPointIn() As Boolean?
			Get
				Return _InventoryPointIn
			End Get
			Set(ByVal value As Boolean?)
				_InventoryPointIn = value
			End Set
		End Property

		<DataMember()> _
		Public Property LA_ID() As Guid
			Get
				Return _LA_ID
			End Get
			Set(ByVal value As Guid)
				_LA_ID = value
			End Set
		End Property

		<DataMember()> _
		Public Property ModifyDt() As Date
			Get
				Return _ModifyDt
			End Get
			Set(ByVal value As Date)
				_ModifyDt = value
			End Set
		End Property

		<DataMember()> _
		Public Property ModifyStfpID() As Guid
			Get
				Return _ModifyStfpID
			End Get
			Set(ByVal value As Guid)
				_ModifyStfpID = value
			End Set
		End Property

		<DataMember()> _
		Public Property NDTComputerNm() As String
			Get
				Return _NDTComputerNm
			End Get
			Set(ByVal value As String)
				_NDTComputerNm = value
			End Set
		End Property

		<DataMember()> _
		Public Property NDTInstanceNm() As String
			Get
				Return _NDTInstanceNm
			End Get
			Set(ByVal value As String)
				_NDTInstanceNm = value
			End Set
		End Property

		''' <summary>
		''' When this is Nothing, the serializer writes a nil element rather than a date. A message
		''' that omits the element entirely leaves the field Nothing, because deserialization does
		''' not run a constructor.
		''' </summary>
		<DataMember()> _
		Public Property NDTLastSyncDate() As DateTimeOffset?
			Get
				Return _NDTLastSyncDate
			End Get
			Set(ByVal value As DateTimeOffset?)
				_NDTLastSyncDate = value
			End Set
		End Property

		<DataMember()> _
		Public Property Name() As String
			Get
				Return _Name
			End Get
			Set(ByVal value As String)
				_Name = value
			End Set
		End Property

		''' <summary>
		''' The phone, fax and address parts are kept as separate strings with no length or format
		''' check, so a caller can store digits, punctuation or Nothing in any of them.
		''' </summary>
		<DataMember()> _
		Public Property PhoneAreaCode() As String
			Get
				Return _PhoneAreaCode
			End Get
			Set(ByVal value As String)
				_PhoneAreaCode = value
			End Set
		End Property

		<DataMember()> _
		Public Property PhoneExt() As String
			Get
				Return _PhoneExt
			End Get
			Set(ByVal value As String)
				_PhoneExt = value
			End Set
		End Property

		<DataMember()> _
		Public Property PhoneNr() As String
			Get
				Return _PhoneNr
			End Get
			Set(ByVal value As String)
				_PhoneNr = value
			End Set
		End Property

		<DataMember()> _
		Public Property PhysicalCity() As String
			Get
				Return _PhysicalCity
			End Get
			Set(ByVal value As String)
				_PhysicalCity = value
			End Set
		End Property

		<DataMember()> _
		Public Property PhysicalCountyNm() As String
			Get
				Return _PhysicalCountyNm
			End Get
			Set(ByVal value As String)
				_PhysicalCountyNm = value
			End Set
		End Property

		<DataMember()> _
		Public Property PhysicalState() As String
			Get
				Return _PhysicalState
			End Get
			Set(ByVal value As String)
				_PhysicalState = value
			End Set
		End Property

		<DataMember()> _
		Public Property PhysicalStreetAddrLine1() As String
			Get
				Return _PhysicalStreetAddrLine1
			End Get
			Set(ByVal value As String)
				_PhysicalStreetAddrLine1 = value
			End Set
		End Property

		<DataMember()> _
		Public Property PhysicalStreetAddrLine2() As String
			Get
				Return _PhysicalStreetAddrLine2
			End Get
			Set(ByVal value As String)
				_PhysicalStreetAddrLine2 = value
			End Set
		End Property

		<DataMember()> _
		Public Property PhysicalSuite() As String
			Get
				Return _PhysicalSuite
			End Get
			Set(ByVal value As String)
				_PhysicalSuite = value
			End Set
		End Property

		<DataMember()> _
		Public Property PhysicalZipCode() As String
			Get
				Return _PhysicalZipCode
			End Get
			Set(ByVal value As String)
				_PhysicalZipCode = value
			End Set
		End Property

		<DataMember()> _
		Public Property PhysicalZipPlus4() As String
			Get
				Return _PhysicalZipPlus4
			End Get
			Set(ByVal value As String)
				_PhysicalZipPlus4 = value
			End Set
		End Property

		<DataMember()> _
		Public Property ScalesUsedCd() As String
			Get
				Return _ScalesUsedCd
			End Get
			Set(ByVal value As String)
				_ScalesUsedCd = value
			End Set
		End Property

		''' <summary>
		''' Nullable Int16 allows -32768 to 32767 or Nothing, and no rule here rejects a zero or
		''' negative interval.
		''' </summary>
		<DataMember()> _
		Public Property ScheduleIntervalNr() As Int16?
			Get
				Return _ScheduleIntervalNr
			End Get
			Set(ByVal value As Int16?)
				_ScheduleIntervalNr = value
			End Set
		End Property

		<DataMember()> _
		Public Property SeparateSnapshotIn() As Boolean
			Get
				Return _SeparateSnapshotIn
			End Get
			Set(ByVal value As Boolean)
				_SeparateSnapshotIn = value
			End Set
		End Property

		''' <summary>
		''' Being non-nullable, this value is always written. An object built without setting it
		''' sends the type's default, DateTimeOffset.MinValue.
		''' </summary>
		<DataMember()> _
		Public Property StatusEffectiveDt() As DateTimeOffset
			Get
				Return _StatusEffectiveDt
			End Get
			Set(ByVal value As DateTimeOffset)
				_StatusEffectiveDt = value
			End Set
		End Property

		<DataMember()> _
		Public Property StatusEndDt() As DateTimeOffset?
			Get
				' Returns Nothing when no end date is set, so callers must check HasValue before
				' reading Value, which otherwise throws InvalidOperationException.
				Return _StatusEndDt
			End Get
			Set(ByVal value As DateTimeOffset?)
				_StatusEndDt = value
			End Set
		End Property

#End Region

	End Class

End Namespace
