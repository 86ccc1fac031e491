' A slimmer view of a broadcast message: body, display window, ID and a user ID, serialized under
' its own contract name. It has no title, no audit stamps, and no AsSaved or date-only copies.
' Every property just stores and returns its field.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services

Namespace Services.SystemAdministration.BusinessObjects

    <DataContract(Name:="BroadcastMessageReadOnly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DebuggerStepThrough()> _
    Partial Public Class BroadcastMessageReadOnly
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        Private BodyField As String

        ''' <summary>
        ''' As in BroadcastMessage, the end is Nullable and Nothing means no end, while StartDtTm is
        ''' a non-nullable DateTimeOffset and is always present.
        ''' </summary>
        Private EndDtTmField As Nullable(Of DateTimeOffset)

        Private IDField As Guid

        Private StartDtTmField As DateTimeOffset

        ''' <summary>
        ''' UserID has no counterpart in BroadcastMessage, so copying values between the two types
        ''' leaves this member at Nothing unless it is set separately.
        ''' </summary>
        Private UserIDField As String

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
        Public Property ID() As Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Guid)
                Me.IDField = value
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
        Public Property UserID() As String
            Get
                Return Me.UserIDField
            End Get
            Set(ByVal value As String)
                Me.UserIDField = value
            End Set
        End Property
    End Class


End Namespace
