Option Explicit On
Option Strict On
Option Infer Off

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

	''' <summary>
	''' Error message record. Only MessageBoxType is nullable; PublicErrorCd is always sent, and is
	''' 0 when never set.
	''' </summary>
	<DebuggerStepThrough(), _
		DataContract(Name:="ErrorMessage", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
		System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	Public Class ErrorMessage
		Inherits WICBusinessObject

#Region "Attributes"

		''' <summary>
		''' Holds Guid.Empty until assigned, and the setter below accepts any value, so an empty
		''' identifier can still be serialized.
		''' </summary>
		Private _ID As Guid
		''' <summary>
		''' If never assigned, this keeps Date's default value, which the contract still sends
		''' because EmitDefaultValue defaults to true.
		''' </summary>
		Private _InsertDt As Date
		Private _InsertStfpID As Guid
		''' <summary>
		''' Int64? is wider than Int32. Narrowing it to Integer under Option Strict needs an
		''' explicit conversion such as CInt, which throws OverflowException above 2147483647.
		''' </summary>
		Private _MessageBoxType As Int64?
		Private _PublicErrorCd As Int32
		''' <summary>
		''' String fields default to Nothing, and the serializer writes such a member as a nil
		''' element instead of leaving it out.
		''' </summary>
		Private _PublicErrorDc As String
		Private _Resolution As String

#End Region

#Region "Attribute Accessors"

		''' <summary>
		''' With no Order given, DataContractSerializer writes these members alphabetically after
		''' any inherited ones, so renaming a property changes both its element name and its
		''' position.
		''' </summary>
		<DataMember()> _
		Public Property ID() As Guid
			Get
				Return _ID
			End Get
			Set(ByVal value As Guid)
				' A DataMember property needs both accessors, so removing this setter makes the
				' contract invalid.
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
		Public Property MessageBoxType() As Int64?
			Get
				Return _MessageBoxType
			End Get
			Set(ByVal value As Int64?)
				' Nothing is kept distinct from 0 here, unlike PublicErrorCd.
				_MessageBoxType = value
			End Set
		End Property

		<DataMember()> _
		Public Property PublicErrorCd() As Int32
			Get
				Return _PublicErrorCd
			End Get
			Set(ByVal value As Int32)
				_PublicErrorCd = value
			End Set
		End Property

		<DataMember()> _
		Public Property PublicErrorDc() As String
			Get
				Return _PublicErrorDc
			End Get
			Set(ByVal value As String)
				_PublicErrorDc = value
			End Set
		End Property

		<DataMember()> _
		Public Property Resolution() As String
			Get
				Return _Resolution
			End Get
			Set(ByVal value As String)
				' Nothing is trimmed or checked, so callers get back exactly the text that was
				' stored or deserialized.
				_Resolution = value
			End Set
		End Property

#End Region

	End Class

End Namespace
