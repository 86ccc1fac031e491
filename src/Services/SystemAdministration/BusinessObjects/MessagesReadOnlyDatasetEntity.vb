' Carries MessageReadOnly records as a serializable data contract, with a Disconnected flag and a
' session GUID but no service message strings or exception slot. Properties are plain accessors
' over private fields. The serializer writes them alphabetically: Disconnected,
' MessageReadOnlyDeletedList, MessageReadOnlyList, SessionID. Members the contract lacks are kept
' in ExtensionData and written back on the next serialization.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
''' <summary>
''' Peers match on this Name and Namespace. The class name itself can change without affecting the
''' wire.
''' </summary>
<System.Runtime.Serialization.DataContractAttribute(Name:="MessagesReadOnlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class MessagesReadOnlyDatasetEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    Private DisconnectedField As Boolean
    
    ''' <summary>
    ''' Separate from MessageReadOnlyListField; nothing here checks the two arrays for shared items.
    ''' </summary>
    Private MessageReadOnlyDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.MessageReadOnly
    
    Private MessageReadOnlyListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.MessageReadOnly
    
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
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Disconnected() As Boolean
        Get
            Return Me.DisconnectedField
        End Get
        Set
            ' Assignment has no side effects beyond storing the value.
            Me.DisconnectedField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property MessageReadOnlyDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.MessageReadOnly()
        Get
            Return Me.MessageReadOnlyDeletedListField
        End Get
        Set
            Me.MessageReadOnlyDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property MessageReadOnlyList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.MessageReadOnly()
        Get
            Return Me.MessageReadOnlyListField
        End Get
        Set
            ' Stores the given array reference, so any edits made to that array after assignment
            ' are visible here.
            Me.MessageReadOnlyListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SessionID() As System.Guid
        Get
            Return Me.SessionIDField
        End Get
        Set
            ' The attribute sets no Name, so the member name on the wire is the property name.
            Me.SessionIDField = value
        End Set
    End Property
End Class
End Namespace
