' Holds one foreign-language text for a code record as a data contract: the owning Code_ID, an
' output language code, the long text, and audit stamps. Values pass through the accessors
' unchanged.
Option Explicit On
Option Strict On
Option Infer Off

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

	<DebuggerStepThrough(), _
		DataContract(Name:="CodeForeignLanguage", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
		System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	Public Class CodeForeignLanguage
		Inherits WICBusinessObject

#Region "Attributes"

		''' <summary>
		''' Code_ID is a plain Guid, and nothing here verifies that it matches the ID of the Code
		''' whose list holds this object.
		''' </summary>
		Private _Code_ID As Guid
		Private _ID As Guid
		Private _InsertStfpID As Guid
		Private _Insertdt As Date
		Private _LongDC As String
		Private _ModifyDt As Date
		Private _ModifyStfpID As Guid
		Private _OutputLanguageCd As String

#End Region

#Region "Attribute Accessors"

		<DataMember()> _
		Public Property Code_ID() As Guid
			Get
				Return _Code_ID
			End Get
			Set(ByVal value As Guid)
				_Code_ID = value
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
		Public Property InsertStfpID() As Guid
			Get
				Return _InsertStfpID
			End Get
			Set(ByVal value As Guid)
				_InsertStfpID = value
			End Set
		End Property

		''' <summary>
		''' The data member name is Insertdt with a lowercase d, and XML names are case-sensitive,
		''' so it is a different name from the InsertDt members of the other contracts. It also
		''' sorts after InsertStfpID, since S (0x53) comes before d (0x64).
		''' </summary>
		<DataMember()> _
		Public Property Insertdt() As Date
			Get
				Return _Insertdt
			End Get
			Set(ByVal value As Date)
				_Insertdt = value
			End Set
		End Property

		''' <summary>
		''' LongDC likewise differs in case from the LongDc members of Code and CodeType, so it is a
		''' distinct element name on the wire.
		''' </summary>
		<DataMember()> _
		Public Property LongDC() As String
			Get
				Return _LongDC
			End Get
			Set(ByVal value As String)
				_LongDC = value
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
		Public Property OutputLanguageCd() As String
			Get
				Return _OutputLanguageCd
			End Get
			Set(ByVal value As String)
				_OutputLanguageCd = value
			End Set
		End Property

#End Region

	End Class

End Namespace
