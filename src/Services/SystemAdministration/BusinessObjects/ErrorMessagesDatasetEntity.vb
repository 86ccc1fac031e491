' Transfers error message records as a serializable data contract: ErrorMessage arrays for current
' and deleted items, an exception slot and a session GUID. Each property simply exposes its
' private field, with no validation or copying. The serializer emits members alphabetically:
' EntityException, ErrorMessageDeletedList, ErrorMessageList, SessionID ('n' sorts before 'r').
Namespace Services.SystemAdministration.BusinessObjects
<System.Runtime.Serialization.DataContractAttribute(Name:="ErrorMessagesDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class ErrorMessagesDatasetEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Declared as System.Exception. A derived exception placed here is written under its actual
    ''' type, which the serializer must be able to resolve on both ends, or serialization fails.
    ''' </summary>
    Private EntityExceptionField As System.Exception
    
    Private ErrorMessageDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.ErrorMessage
    
    ''' <summary>
    ''' Nothing prevents the same ErrorMessage instance from appearing in both this array and the
    ''' deleted one.
    ''' </summary>
    Private ErrorMessageListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.ErrorMessage
    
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
    Public Property EntityException() As System.Exception
        Get
            Return Me.EntityExceptionField
        End Get
        Set
            Me.EntityExceptionField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ErrorMessageDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.ErrorMessage()
        Get
            Return Me.ErrorMessageDeletedListField
        End Get
        Set
            ' Assignment shares the caller's array rather than copying it.
            Me.ErrorMessageDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ErrorMessageList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.ErrorMessage()
        Get
            Return Me.ErrorMessageListField
        End Get
        Set
            Me.ErrorMessageListField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DataMember carries no Name, so member names default to the property names, and renaming a
    ''' property changes the contract.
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
