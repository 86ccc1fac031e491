' Represents one broadcast message as a data contract: a title, a body, a display window and audit
' stamps. The start and the end of the window each appear three times, as an offset value, an
' AsSaved offset value and a date-only value, and all of these are independent fields. Setting one
' member of a trio never updates the others, so code that edits a time must assign every copy it
' later reads. The start is required by its type, while every end value is Nullable, so a message
' may have no end at all.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services

Namespace Services.SystemAdministration.BusinessObjects

    <DataContract(Name:="BroadcastMessage", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DebuggerStepThrough()> _
    Partial Public Class BroadcastMessage
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        Private BodyField As String

        ''' <summary>
        ''' Nothing here means the window has no end; the serializer writes nil rather than a
        ''' default offset.
        ''' </summary>
        Private EndDtTmField As Nullable(Of DateTimeOffset)

        ''' <summary>
        ''' This is a separate copy with no link to EndDtTm, and it changes only when assigned
        ''' directly.
        ''' </summary>
        Private EndDtTmAsSavedField As Nullable(Of DateTimeOffset)

        ''' <summary>
        ''' A date-only Nullable that can be Nothing while EndDtTm holds a value, because nothing in
        ''' the class keeps the three end members aligned.
        ''' </summary>
        Private EndDtTmDateField As Nullable(Of Date)

        Private IDField As Guid

        Private InsertDtField As Date

        ''' <summary>
        ''' InsertStfpID and ModifyStfpID pair with InsertDt and ModifyDt; none of the four is
        ''' filled by this class, and each holds only what was last assigned.
        ''' </summary>
        Private InsertStfpIDField As Guid

        Private ModifyDtField As Date

        Private ModifyStfpIDField As Guid

        ''' <summary>
        ''' DateTimeOffset is not nullable, so a new instance starts at the type's default;
        ''' serializing without setting it sends that default instead of omitting the start.
        ''' </summary>
        Private StartDtTmField As DateTimeOffset

        ''' <summary>
        ''' The AsSaved start is independent of StartDtTm; changing StartDtTm leaves this value as
        ''' it was.
        ''' </summary>
        Private StartDtTmAsSavedField As DateTimeOffset

        ''' <summary>
        ''' A Date keeps no offset, so it cannot be turned back into StartDtTm; it holds only what
        ''' was assigned to it.
        ''' </summary>
        Private StartDtTmDateField As Date

        ''' <summary>
        ''' Title and Body are unchecked strings that may be Nothing or of any length.
        ''' </summary>
        Private TitleField As String

        <DataMember()> _
        Public Property Body() As String
            Get
                Return Me.BodyField
            End Get
            Set(ByVal value As String)
                Me.BodyField = value
            End Set
        End Property

        <DataMember()> _
        Public Property EndDtTm() As Nullable(Of DateTimeOffset)
            Get
                Return Me.EndDtTmField
            End Get
            Set(ByVal value As Nullable(Of DateTimeOffset))
                Me.EndDtTmField = value
            End Set
        End Property

        <DataMember()> _
        Public Property EndDtTmAsSaved() As Nullable(Of DateTimeOffset)
            Get
                Return Me.EndDtTmAsSavedField
            End Get
            Set(ByVal value As Nullable(Of DateTimeOffset))
                Me.EndDtTmAsSavedField = value
            End Set
        End Property

        <DataMember()> _
        Public Property EndDtTmDate() As Nullable(Of Date)
            Get
                Return Me.EndDtTmDateField
            End Get
            Set(ByVal value As Nullable(Of Date))
                Me.EndDtTmDateField = value
            End Set
        End Property

        <DataMember()> _
        Public Property ID() As Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Guid)
                Me.IDField = value
            End Set
        End Property

        <DataMember()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(ByVal value As Date)
                Me.InsertDtField = value
            End Set
        End Property

        <DataMember()> _
        Public Property InsertStfpID() As Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set(ByVal value As Guid)
                Me.InsertStfpIDField = value
            End Set
        End Property

        <DataMember()> _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set(ByVal value As Date)
                Me.ModifyDtField = value
            End Set
        End Property

        <DataMember()> _
        Public Property ModifyStfpID() As Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set(ByVal value As Guid)
                Me.ModifyStfpIDField = value
            End Set
        End Property

        <DataMember()> _
        Public Property StartDtTm() As DateTimeOffset
            Get
                Return Me.StartDtTmField
            End Get
            Set(ByVal value As DateTimeOffset)
                Me.StartDtTmField = value
            End Set
        End Property

        <DataMember()> _
        Public Property StartDtTmAsSaved() As DateTimeOffset
            Get
                Return Me.StartDtTmAsSavedField
            End Get
            Set(ByVal value As DateTimeOffset)
                Me.StartDtTmAsSavedField = value
            End Set
        End Property

        <DataMember()> _
        Public Property StartDtTmDate() As Date
            Get
                Return Me.StartDtTmDateField
            End Get
            Set(ByVal value As Date)
                Me.StartDtTmDateField = value
            End Set
        End Property

        <DataMember()> _
        Public Property Title() As String
            Get
                Return Me.TitleField
            End Get
            Set(ByVal value As String)
                Me.TitleField = value
            End Set
        End Property
    End Class


End Namespace
