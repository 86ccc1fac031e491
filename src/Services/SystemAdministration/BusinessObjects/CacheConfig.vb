' Carries one cache setting between service and client as a data contract that
' DataContractSerializer writes and reads under the name and namespace declared below. Each
' private field backs one public property, and the accessors store and return values unchanged, so
' any range or format rule has to be applied by the code that fills the object.
Option Explicit On
Option Strict On
Option Infer Off

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

	<DebuggerStepThrough(), _
		System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
		DataContract(Name:="CacheConfig", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
	Public Class CacheConfig
		Inherits WICBusinessObject

#Region "Attributes"

		''' <summary>
		''' Byte holds 0 to 255 only. With Option Strict On, a wider value needs an explicit
		''' conversion, and CByte(300) throws an OverflowException rather than wrapping.
		''' </summary>
		Private _CCVersionNr As Byte
		Private _CacheKey As String
		Private _CacheType As String
		Private _CheckOnStart As Boolean
		Private _ID As Guid
		Private _InMemory As Boolean

#End Region

#Region "Attribute Accessors"

		<DataMember()> _
		Public Property CCVersionNr() As Byte
			Get
				Return _CCVersionNr
			End Get
			Set(ByVal value As Byte)
				_CCVersionNr = value
			End Set
		End Property

		<DataMember()> _
		Public Property CacheKey() As String
			Get
				Return _CacheKey
			End Get
			Set(ByVal value As String)
				_CacheKey = value
			End Set
		End Property

		<DataMember()> _
		Public Property CacheType() As String
			Get
				Return _CacheType
			End Get
			Set(ByVal value As String)
				_CacheType = value
			End Set
		End Property

		<DataMember()> _
		Public Property CheckOnStart() As Boolean
			Get
				Return _CheckOnStart
			End Get
			Set(ByVal value As Boolean)
				_CheckOnStart = value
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
		Public Property InMemory() As Boolean
			Get
				Return _InMemory
			End Get
			Set(ByVal value As Boolean)
				_InMemory = value
			End Set
		End Property

#End Region

	End Class

End Namespace
