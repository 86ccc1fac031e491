' Carries UIOutputImage records as a serializable data contract with an exception slot and a
' session GUID. The class holds state only: each property passes straight through to its field.
' Deserialization fills those fields without calling a constructor. Wire order is alphabetical:
' EntityException, SessionID, UIOutputImageDeletedList, UIOutputImageList.
Namespace Services.SystemAdministration.BusinessObjects
<System.Runtime.Serialization.DataContractAttribute(Name:="UIImagesDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class UIImagesDatasetEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Declared as System.Exception, so a subclass assigned here must be resolvable by the
    ''' serializer at both ends.
    ''' </summary>
    Private EntityExceptionField As System.Exception
    
    Private SessionIDField As System.Guid
    
    ''' <summary>
    ''' A second UIOutputImage array kept apart from the main list; the class never merges or
    ''' compares the two.
    ''' </summary>
    Private UIOutputImageDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.UIOutputImage
    
    Private UIOutputImageListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.UIOutputImage
    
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
    ''' DataMember sets no Name, so the XML element is named after this property.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property EntityException() As System.Exception
        Get
            Return Me.EntityExceptionField
        End Get
        Set
            Me.EntityExceptionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No member sets IsRequired, so a message missing SessionID or any other member still
    ''' deserializes.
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
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property UIOutputImageDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.UIOutputImage()
        Get
            Return Me.UIOutputImageDeletedListField
        End Get
        Set
            Me.UIOutputImageDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property UIOutputImageList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.UIOutputImage()
        Get
            Return Me.UIOutputImageListField
        End Get
        Set
            ' The caller's array is stored by reference, with no copy.
            Me.UIOutputImageListField = value
        End Set
    End Property
End Class
End Namespace
