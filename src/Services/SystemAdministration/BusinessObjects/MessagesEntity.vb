' Transports Message records as a serializable data contract, with a Disconnected flag, service
' message strings and a session GUID alongside the current and deleted Message arrays. Each
' property only reads or writes its matching field. Members serialize alphabetically:
' Disconnected, MessageDeletedList, MessageList, ServiceMessages, SessionID.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
<System.Runtime.Serialization.DataContractAttribute(Name:="MessagesEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class MessagesEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    ''' <summary>
    ''' Round-trips members that the contract does not know: the serializer stores them here on read
    ''' and re-emits them on write.
    ''' </summary>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    Private DisconnectedField As Boolean
    
    ''' <summary>
    ''' Holds Message objects, and is a separate member from the plain strings in
    ''' ServiceMessagesField.
    ''' </summary>
    Private MessageDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.Message
    
    Private MessageListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.Message
    
    Private ServiceMessagesField() As String
    
    Private SessionIDField As System.Guid
    
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' False on a new instance and whenever the member is missing from a message.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Disconnected() As Boolean
        Get
            Return Me.DisconnectedField
        End Get
        Set
            Me.DisconnectedField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property MessageDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.Message()
        Get
            Return Me.MessageDeletedListField
        End Get
        Set
            ' The setter keeps the caller's array, not a copy.
            Me.MessageDeletedListField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing relates the items in this array to those in the deleted list.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property MessageList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.Message()
        Get
            Return Me.MessageListField
        End Get
        Set
            Me.MessageListField = value
        End Set
    End Property
    
    ''' <summary>
    ''' May be Nothing or empty; both states survive serialization as distinct values.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ServiceMessages() As String()
        Get
            Return Me.ServiceMessagesField
        End Get
        Set
            Me.ServiceMessagesField = value
        End Set
    End Property
    
    ''' <summary>
    ''' SessionID is a structure, so unlike the arrays it is never Nothing.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SessionID() As System.Guid
        Get
            Return Me.SessionIDField
        End Get
        Set
            Me.SessionIDField = value
        End Set
    End Property
End Class
End Namespace
