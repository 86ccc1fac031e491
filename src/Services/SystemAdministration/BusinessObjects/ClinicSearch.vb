' Carries a smaller clinic record as its own data contract: identifiers, name, and three forms of
' each status date. The accessors pass values through untouched, and nothing links the three forms
' of a date, so whoever fills the object must set each one.
Option Explicit On
Option Strict On
Option Infer Off

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

	<DataContract(Name:="ClinicSearch", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
		DebuggerStepThrough(), _
		System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	Public Class ClinicSearch
		Inherits WICBusinessObject

#Region "Attributes"

		''' <summary>
		''' These have the same names and types as the matching Clinic members, but this is a
		''' separate contract. Values must be copied between the two, since neither class converts
		''' to the other.
		''' </summary>
		Private _FFClinicID As Int32
		Private _FFLocalAgencyID As Int16
		Private _ID As Guid
		Private _Name As String
		''' <summary>
		''' Each status date appears as a DateTimeOffset, an AsSaved DateTimeOffset and a plain
		''' Date, and setting one does not update the others. For example, 23:30 at -05:00 is
		''' already the next day in UTC, so the Date copy depends on which clock the filler used.
		''' </summary>
		Private _StatusEffectiveDt As DateTimeOffset
		Private _StatusEffectiveDtAsSaved As DateTimeOffset
		Private _StatusEffectiveDtDate As Date
		''' <summary>
		''' The end-date trio is nullable in all three forms, so each can be Nothing independently
		''' of the others. For example, StatusEndDt can be set while StatusEndDtDate stays Nothing.
		''' </summary>
		Private _StatusEndDt As DateTimeOffset?
		Private _StatusEndDtAsSaved As DateTimeOffset?
		Private _StatusEndDtDate As Date?

#End Region

#Region "Attribute Accessors"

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
		Public Property ID() As Guid
			Get
				Return _ID
			End Get
			Set(ByVal value As Guid)
				_ID = value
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
		Public Property StatusEffectiveDtAsSaved() As DateTimeOffset
			Get
				Return _StatusEffectiveDtAsSaved
			End Get
			Set(ByVal value As DateTimeOffset)
				_StatusEffectiveDtAsSaved = value
			End Set
		End Property

		<DataMember()> _
		Public Property StatusEffectiveDtDate() As Date
			Get
				Return _StatusEffectiveDtDate
			End Get
			Set(ByVal value As Date)
				_StatusEffectiveDtDate = value
			End Set
		End Property

		<DataMember()> _
		Public Property StatusEndDt() As DateTimeOffset?
			Get
				Return _StatusEndDt
			End Get
			Set(ByVal value As DateTimeOffset?)
				_StatusEndDt = value
			End Set
		End Property

		<DataMember()> _
		Public Property StatusEndDtAsSaved() As DateTimeOffset?
			Get
				Return _StatusEndDtAsSaved
			End Get
			Set(ByVal value As DateTimeOffset?)
				_StatusEndDtAsSaved = value
			End Set
		End Property

		<DataMember()> _
		Public Property StatusEndDtDate() As Date?
			Get
				Return _StatusEndDtDate
			End Get
			Set(ByVal value As Date?)
				_StatusEndDtDate = value
			End Set
		End Property

#End Region

	End Class

End Namespace
