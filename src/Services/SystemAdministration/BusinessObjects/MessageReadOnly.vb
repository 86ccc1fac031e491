' Carries a reduced view of a message for serialization: body, category text, priority flag, ID,
' posted date and title, each property mapping straight to one backing field. Unlike Message, it
' holds no expiration, codes or insert and modify stamps.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization
Imports WicBase = TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

  <DebuggerStepThrough()> _
  <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
  <DataContract(Name:="MessageReadOnly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
  Public Class MessageReadOnly
    Inherits WicBase.WICBusinessObject

    Private BodyField As String

    ''' <summary>
    ''' Category is free text here, where Message keeps a CategoryCd code; nothing in this class
    ''' converts between them.
    ''' </summary>
    Private CategoryField As String

    Private HighPriorityInField As Boolean

    Private IDField As System.Guid

    ''' <summary>
    ''' A String rather than a date type, so the value is sent exactly as assigned, with no parsing,
    ''' in whatever format the filling code produced. Sorting on it is textual, so "10" sorts before
    ''' "9".
    ''' </summary>
    Private PostedDateField As String

    Private TitleField As String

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
    Public Property Category() As String
      Get
        Return Me.CategoryField
      End Get
      Set(value As String)
        Me.CategoryField = value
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
    Public Property PostedDate() As String
      Get
        Return Me.PostedDateField
      End Get
      Set(value As String)
        Me.PostedDateField = value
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
