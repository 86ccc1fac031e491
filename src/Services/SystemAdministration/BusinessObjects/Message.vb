' Carries one posted message for serialization: title, body, category and service codes, a
' priority flag, posted and expiration moments, and insert and modify stamps. Each property reads
' or writes one backing field with no checks. Posted and expiration times each exist in three
' forms: a DateTimeOffset, an AsSaved DateTimeOffset and a Date. Each setter writes only its own
' field, so callers keep the three in step.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization
Imports WicBase = TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

  ''' <summary>
  ''' The contract Name and Namespace, not the VB class name, identify this type on the wire; a
  ''' class with the same Name under another Namespace is a different contract to the serializer.
  ''' </summary>
  <DebuggerStepThrough()> _
  <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
  <DataContract(Name:="Message", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
  Public Class Message
    Inherits WicBase.WICBusinessObject

    Private BodyField As String

    Private BusinessServiceCdField As String

    Private CategoryCdField As String

    ''' <summary>
    ''' Nullable, so Nothing marks a message with no expiration value. Nothing here compares it with
    ''' PostedDt, so an expiration earlier than the posting is accepted.
    ''' </summary>
    Private ExpirationDtField As System.Nullable(Of DateTimeOffset)

    Private ExpirationDtAsSavedField As System.Nullable(Of DateTimeOffset)

    Private ExpirationDtDateField As System.Nullable(Of Date)

    ''' <summary>
    ''' Plain Boolean: an unset or omitted flag reads as False, the same as an explicit False.
    ''' </summary>
    Private HighPriorityInField As Boolean

    Private IDField As System.Guid

    ''' <summary>
    ''' Insert and Modify stamps are plain values that this class never fills in.
    ''' </summary>
    Private InsertDtField As Date

    Private InsertStfpIDField As System.Guid

    Private ModifyDtField As Date

    Private ModifyStfpIDField As System.Guid

    ''' <summary>
    ''' Not nullable, so an unset PostedDt holds the default DateTimeOffset value, and a reader
    ''' cannot tell it apart from one deliberately set to that value; ExpirationDt, by contrast, can
    ''' be Nothing.
    ''' </summary>
    Private PostedDtField As DateTimeOffset

    Private PostedDtAsSavedField As DateTimeOffset

    Private PostedDtDateField As Date

    Private TitleField As String

    ''' <summary>
    ''' Nothing and an empty string serialize differently, as a nil element and an empty element, so
    ''' a reader can tell a missing body from a blank one.
    ''' </summary>
    <DataMember()> _
    Public Property Body() As String
      Get
        Return Me.BodyField
      End Get
      Set(value As String)
        Me.BodyField = value
      End Set
    End Property

    <DataMember()> _
    Public Property BusinessServiceCd() As String
      Get
        Return Me.BusinessServiceCdField
      End Get
      Set(value As String)
        Me.BusinessServiceCdField = value
      End Set
    End Property

    <DataMember()> _
    Public Property CategoryCd() As String
      Get
        Return Me.CategoryCdField
      End Get
      Set(value As String)
        Me.CategoryCdField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ExpirationDt() As System.Nullable(Of DateTimeOffset)
      Get
        Return Me.ExpirationDtField
      End Get
      Set(value As System.Nullable(Of DateTimeOffset))
        Me.ExpirationDtField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ExpirationDtAsSaved() As System.Nullable(Of DateTimeOffset)
      Get
        Return Me.ExpirationDtAsSavedField
      End Get
      Set(value As System.Nullable(Of DateTimeOffset))
        Me.ExpirationDtAsSavedField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ExpirationDtDate() As System.Nullable(Of Date)
      Get
        Return Me.ExpirationDtDateField
      End Get
      Set(value As System.Nullable(Of Date))
        Me.ExpirationDtDateField = value
      End Set
    End Property

    <DataMember()> _
    Public Property HighPriorityIn() As Boolean
      Get
        Return Me.HighPriorityInField
      End Get
      Set(value As Boolean)
        Me.HighPriorityInField = value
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
    Public Property PostedDt() As DateTimeOffset
      Get
        Return Me.PostedDtField
      End Get
      Set(value As DateTimeOffset)
        Me.PostedDtField = value
      End Set
    End Property

    <DataMember()> _
    Public Property PostedDtAsSaved() As DateTimeOffset
      Get
        Return Me.PostedDtAsSavedField
      End Get
      Set(value As DateTimeOffset)
        Me.PostedDtAsSavedField = value
      End Set
    End Property

    <DataMember()> _
    Public Property PostedDtDate() As Date
      Get
        Return Me.PostedDtDateField
      End Get
      Set(value As Date)
        Me.PostedDtDateField = value
      End Set
    End Property

    <DataMember()> _
    Public Property Title() As String
      Get
        Return Me.TitleField
      End Get
      Set(value As String)
        Me.TitleField = value
      End Set
    End Property
  End Class
End Namespace
