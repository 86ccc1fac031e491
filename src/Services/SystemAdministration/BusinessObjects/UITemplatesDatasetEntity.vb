' Carries UIOutputTemplate records as a serializable data contract with a service exception slot
' and a session GUID. Properties are direct field accessors with no checks, so each array may
' independently be Nothing, empty or filled. Members go on the wire alphabetically:
' EntityException, SessionID, UIOutputTemplateDeletedList, UIOutputTemplateList. Unknown incoming
' members are held in ExtensionData and emitted again when the object is serialized.
Namespace Services.SystemAdministration.BusinessObjects
''' <summary>
''' Unlike its siblings, this entity declares EntityException as TALMEBEXServiceException rather
''' than System.Exception. The declared type is part of the contract both ends must agree on.
''' </summary>
<System.Runtime.Serialization.DataContractAttribute(Name:="UITemplatesDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class UITemplatesDatasetEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' A value of a type derived from TALMEBEXServiceException is written under its own type, which
    ''' the serializer at both ends must know.
    ''' </summary>
    Private EntityExceptionField As TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException
    
    Private SessionIDField As System.Guid
    
    ''' <summary>
    ''' Independent of UIOutputTemplateListField; nothing here stops one template from appearing in
    ''' both arrays.
    ''' </summary>
    Private UIOutputTemplateDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.UIOutputTemplate
    
    Private UIOutputTemplateListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.UIOutputTemplate
    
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
    Public Property EntityException() As TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException
        Get
            Return Me.EntityExceptionField
        End Get
        Set
            ' Stores the value as given; assigning Nothing clears the slot.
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
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property UIOutputTemplateDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.UIOutputTemplate()
        Get
            Return Me.UIOutputTemplateDeletedListField
        End Get
        Set
            ' Keeps the caller's array reference, so later edits to that array show here.
            Me.UIOutputTemplateDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property UIOutputTemplateList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.UIOutputTemplate()
        Get
            ' Returns the stored reference itself, so callers can change the items of the held
            ' array in place.
            Return Me.UIOutputTemplateListField
        End Get
        Set
            Me.UIOutputTemplateListField = value
        End Set
    End Property
End Class
End Namespace
