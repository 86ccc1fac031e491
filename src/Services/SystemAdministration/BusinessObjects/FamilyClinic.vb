' Holds a pair of Guid references, BFam_ID and Cln_ID, with effective and end dates and audit
' stamps, as a data contract. Each date appears as a DateTimeOffset, an AsSaved DateTimeOffset and
' a plain Date. Since every accessor just stores its value, the caller must keep the three forms
' consistent.
Option Explicit On
Option Strict On
Option Infer Off

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

	<DataContract(Name:="FamilyClinic", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
		System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
		DebuggerStepThrough()> _
	Public Class FamilyClinic
		Inherits WICBusinessObject

#Region "Attributes"

		''' <summary>
		''' Neither Guid is checked against any other object, and the same pair may appear in
		''' several instances.
		''' </summary>
		Private _BFam_ID As Guid
		Private _Cln_ID As Guid
		''' <summary>
		''' Nothing compares EffectiveDt with EndDt, so an end earlier than the start is accepted.
		''' </summary>
		Private _EffectiveDt As DateTimeOffset
		Private _EffectiveDtAsSaved As DateTimeOffset
		''' <summary>
		''' EffectiveDtDate is a Date with no offset. A DateTimeOffset of 23:30 at -05:00 gives a
		''' different calendar day depending on whether the Date is taken from local or UTC time.
		''' </summary>
		Private _EffectiveDtDate As Date
		''' <summary>
		''' The three end-date forms are nullable and independent, so each can be Nothing while
		''' another holds a value.
		''' </summary>
		Private _EndDt As DateTimeOffset?
		Private _EndDtAsSaved As DateTimeOffset?
		Private _EndDtDate As Date?
		Private _ID As Guid
		Private _InsertDt As Date
		Private _InsertStfpID As Guid
		Private _ModifyDt As Date
		Private _ModifyStfpID As Guid

#End Region

#Region "Attribute Accessors"

		<DataMember()> _
		Public Property BFam_ID() As Guid
			Get
				Return _BFam_ID
			End Get
			Set(ByVal value As Guid)
				_BFam_ID = value
			End Set
		End Property

		<DataMember()> _
		Public Property Cln_ID() As Guid
			Get
				Return _Cln_ID
			End Get
			Set(ByVal value As Guid)
				_Cln_ID = value
			End Set
		End Property

		<DataMember()> _
		Public Property EffectiveDt() As DateTimeOffset
			Get
				Return _EffectiveDt
			End Get
			Set(ByVal value As DateTimeOffset)
				_EffectiveDt = value
			End Set
		End Property

		<DataMember()> _
		Public Property EffectiveDtAsSaved() As DateTimeOffset
			Get
				Return _EffectiveDtAsSaved
			End Get
			Set(ByVal value As DateTimeOffset)
				_EffectiveDtAsSaved = value
			End Set
		End Property

		<DataMember()> _
		Public Property EffectiveDtDate() As Date
			Get
				Return _EffectiveDtDate
			End Get
			Set(ByVal value As Date)
				_EffectiveDtDate = value
			End Set
		End Property

		''' <summary>
		''' In the serialized form, the effective-date members precede EndDt, because members sort
		''' by ordinal name and f comes before n.
		''' </summary>
		<DataMember()> _
		Public Property EndDt() As DateTimeOffset?
			Get
				Return _EndDt
			End Get
			Set(ByVal value As DateTimeOffset?)
				_EndDt = value
			End Set
		End Property

		<DataMember()> _
		Public Property EndDtAsSaved() As DateTimeOffset?
			Get
				Return _EndDtAsSaved
			End Get
			Set(ByVal value As DateTimeOffset?)
				_EndDtAsSaved = value
			End Set
		End Property

		<DataMember()> _
		Public Property EndDtDate() As Date?
			Get
				Return _EndDtDate
			End Get
			Set(ByVal value As Date?)
				_EndDtDate = value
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

#End Region

	End Class

End Namespace
