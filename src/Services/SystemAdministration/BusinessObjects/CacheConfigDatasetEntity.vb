' Carries cache configuration records between service and caller as a serializable data contract:
' two arrays of CacheConfig, an exception slot and a session GUID. Each property is a plain
' get/set over one private field with no checks, so the object holds whatever the last writer or
' the serializer put there. No member sets an Order, so members go on the wire in alphabetical
' order by name: CacheConfigDeletedList, CacheConfigList, EntityException, SessionID.
Namespace Services.SystemAdministration.BusinessObjects
<System.Runtime.Serialization.DataContractAttribute(Name:="CacheConfigDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class CacheConfigDatasetEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    ''' <summary>
    ''' The serializer fills this with any members of an incoming message that this contract lacks,
    ''' and writes them back out on serialization, so that data survives a round trip. Setting it to
    ''' Nothing drops them.
    ''' </summary>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    Private CacheConfigDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.CacheConfig
    
    Private CacheConfigListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.CacheConfig
    
    Private EntityExceptionField As System.Exception
    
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
    Public Property CacheConfigDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.CacheConfig()
        Get
            Return Me.CacheConfigDeletedListField
        End Get
        Set
            ' Stores the caller's array reference rather than a copy, so later changes to that
            ' array show through this property.
            Me.CacheConfigDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CacheConfigList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.CacheConfig()
        Get
            Return Me.CacheConfigListField
        End Get
        Set
            Me.CacheConfigListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property EntityException() As System.Exception
        Get
            Return Me.EntityExceptionField
        End Get
        Set
            Me.EntityExceptionField = value
        End Set
    End Property
    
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
