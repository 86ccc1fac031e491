' Describes a code type as a data contract: an editing flag held as text, short and long
' descriptions, insert stamps, and two arrays of Code records. The accessors keep and return the
' caller's arrays and values exactly as given.
Option Explicit On
Option Strict On
Option Infer Off

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

	<DebuggerStepThrough(), _
		System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
		DataContract(Name:="CodeType", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
	Public Class CodeType
		Inherits WICBusinessObject

#Region "Attributes"

		''' <summary>
		''' CanEditCd is a string, unlike the Boolean CanEditIn on Code, so any text, or Nothing,
		''' can be stored.
		''' </summary>
		Private _CanEditCd As String
		''' <summary>
		''' CodeDeletedList and CodeList are separate arrays of Code. Neither is checked against the
		''' other, and both may be Nothing.
		''' </summary>
		Private _CodeDeletedList() As Code
		Private _CodeList() As Code
		Private _ID As Guid
		Private _InsertDt As Date
		Private _InsertStfpID As Guid
		Private _LongDc As String
		Private _ShortDc As String

#End Region

#Region "Attribute Accessors"

		<DataMember()> _
		Public Property CanEditCd() As String
			Get
				Return _CanEditCd
			End Get
			Set(ByVal value As String)
				_CanEditCd = value
			End Set
		End Property

		<DataMember()> _
		Public Property CodeDeletedList() As Code()
			Get
				Return _CodeDeletedList
			End Get
			Set(ByVal value() As Code)
				_CodeDeletedList = value
			End Set
		End Property

		<DataMember()> _
		Public Property CodeList() As Code()
			Get
				Return _CodeList
			End Get
			Set(ByVal value() As Code)
				' Stores the array reference itself, so later element changes by the caller are
				' seen here. It does not set CT_ID on the contained Code records.
				_CodeList = value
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
		Public Property ShortDc() As String
			Get
				Return _ShortDc
			End Get
			Set(ByVal value As String)
				_ShortDc = value
			End Set
		End Property

#End Region

	End Class

End Namespace
