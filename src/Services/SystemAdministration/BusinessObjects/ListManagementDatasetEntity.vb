' Carries CodeType records for list management as a serializable data contract, together with a
' Disconnected flag, service message strings and a session GUID. Current and deleted CodeType
' items travel as two independent arrays. Each property only reads or writes its own field. The
' order on the wire is alphabetical: CodeTypeDeletedList, CodeTypeList, Disconnected,
' ServiceMessages, SessionID.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
<System.Runtime.Serialization.DataContractAttribute(Name:="ListManagementDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class ListManagementDatasetEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    ''' <summary>
    ''' Holds data from unknown members so it can be written back unchanged. Setting it to Nothing
    ''' discards that data.
    ''' </summary>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    Private CodeTypeDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.CodeType
    
    ''' <summary>
    ''' This is Nothing when the sender omits the member, so consumers must check it before
    ''' iterating.
    ''' </summary>
    Private CodeTypeListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.CodeType
    
    Private DisconnectedField As Boolean
    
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
    ''' No member sets IsRequired, so a message that lacks any of them still deserializes, leaving
    ''' that field at its default.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CodeTypeDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.CodeType()
        Get
            Return Me.CodeTypeDeletedListField
        End Get
        Set
            Me.CodeTypeDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CodeTypeList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.CodeType()
        Get
            Return Me.CodeTypeListField
        End Get
        Set
            Me.CodeTypeListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Disconnected() As Boolean
        Get
            Return Me.DisconnectedField
        End Get
        Set
            Me.DisconnectedField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Strings keep the order in which they were received. The array may hold duplicates or be
    ''' empty.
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
    ''' The member name is taken from this property, so renaming the property also renames the XML
    ''' element.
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
