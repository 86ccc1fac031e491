' Represents one code record as a data contract holding its assigned code text, description,
' display position, audit stamps and arrays of CodeForeignLanguage texts. Properties pass values
' through unchanged, and the arrays are held by reference, so the object shares them with whoever
' set them.
Option Explicit On
Option Strict On
Option Infer Off

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

	<DataContract(Name:="Code", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
		System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
		DebuggerStepThrough()> _
	Public Class Code
		Inherits WICBusinessObject

#Region "Attributes"

		Private _AssignedCd As String
		Private _CT_ID As Guid
		Private _CanEditIn As Boolean
		''' <summary>
		''' Two arrays of CodeForeignLanguage are carried separately. No code here stops an element
		''' from appearing in both, and each may be Nothing.
		''' </summary>
		Private _CodeForeignLanguageDeletedList() As CodeForeignLanguage
		Private _CodeForeignLanguageList() As CodeForeignLanguage
		''' <summary>
		''' Short is the same type as Int16, so the sequence runs from -32768 to 32767 or is
		''' Nothing. Two codes may share a value, because nothing here enforces uniqueness.
		''' </summary>
		Private _DisplaySeqNr As Short?
		Private _ID As Guid
		Private _InsertDt As Date
		Private _InsertStfpID As Guid
		Private _LongDc As String
		Private _ModifyDt As Date
		Private _ModifyStfpID As Guid
		Private _Status As String

#End Region

#Region "Attribute Accessors"

		''' <summary>
		''' Members serialize under their property names in ordinal order, so AssignedCd comes
		''' first, then CT_ID, then CanEditIn. CT_ID precedes CanEditIn because uppercase T (0x54)
		''' sorts before lowercase a (0x61).
		''' </summary>
		<DataMember()> _
		Public Property AssignedCd() As String
			Get
				Return _AssignedCd
			End Get
			Set(ByVal value As String)
				_AssignedCd = value
			End Set
		End Property

		<DataMember()> _
		Public Property CT_ID() As Guid
			Get
				Return _CT_ID
			End Get
			Set(ByVal value As Guid)
				_CT_ID = value
			End Set
		End Property

		''' <summary>
		''' A plain Boolean here, while CodeType uses a string CanEditCd. No code here links the
		''' two.
		''' </summary>
		<DataMember()> _
		Public Property CanEditIn() As Boolean
			Get
				Return _CanEditIn
			End Get
			Set(ByVal value As Boolean)
				_CanEditIn = value
			End Set
		End Property

		<DataMember()> _
		Public Property CodeForeignLanguageDeletedList() As CodeForeignLanguage()
			Get
				Return _CodeForeignLanguageDeletedList
			End Get
			Set(ByVal value() As CodeForeignLanguage)
				_CodeForeignLanguageDeletedList = value
			End Set
		End Property

		<DataMember()> _
		Public Property CodeForeignLanguageList() As CodeForeignLanguage()
			Get
				Return _CodeForeignLanguageList
			End Get
			Set(ByVal value() As CodeForeignLanguage)
				_CodeForeignLanguageList = value
			End Set
		End Property

		<DataMember()> _
		Public Property DisplaySeqNr() As Short?
			Get
				Return _DisplaySeqNr
			End Get
			Set(ByVal value As Short?)
				_DisplaySeqNr = value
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
		Public Property LongDc() As String
			Get
				Return _LongDc
			End Get
			Set(ByVal value As String)
				_LongDc = value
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

		''' <summary>
		''' Status is free text with no check on allowed values.
		''' </summary>
		<DataMember()> _
		Public Property Status() As String
			Get
				Return _Status
			End Get
			Set(ByVal value As String)
				_Status = value
			End Set
		End Property

#End Region

	End Class

End Namespace
