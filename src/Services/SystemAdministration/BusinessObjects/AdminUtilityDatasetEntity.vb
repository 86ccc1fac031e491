Namespace Services.SystemAdministration.BusinessObjects
''' <summary>
''' Start-up look-ups returned by GetAllStates: the states as read-only rows.
''' </summary>
<System.Runtime.Serialization.DataContractAttribute(Name:="AdminUtilityDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class AdminUtilityDatasetEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    ''' <summary>
    ''' Holds XML elements that the DataContractSerializer reads but cannot match to a member here,
    ''' so they are written back out when the object is serialized again.
    ''' </summary>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    Private SessionIDField As System.Guid
    
    Private StateReadOnlyDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.StateReadOnly
    
    Private StateReadOnlyListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.StateReadOnly
    
    ''' <summary>
    ''' Setting this to Nothing drops the unknown elements kept from the last read, and they will be
    ''' missing from the next write.
    ''' </summary>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No Name or Order is given, so each element takes its property name and the members go out in
    ''' alphabetical order: SessionID, then StateReadOnlyDeletedList, then StateReadOnlyList.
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
    
    ''' <summary>
    ''' The getter returns the stored array itself, so changing its elements changes this entity. A
    ''' Nothing array is written as a nil element.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StateReadOnlyDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.StateReadOnly()
        Get
            Return Me.StateReadOnlyDeletedListField
        End Get
        Set
            Me.StateReadOnlyDeletedListField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This works the same way as StateReadOnlyDeletedList, and each array item is written as one
    ''' StateReadOnly element in that type's namespace.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StateReadOnlyList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.StateReadOnly()
        Get
            Return Me.StateReadOnlyListField
        End Get
        Set
            Me.StateReadOnlyListField = value
        End Set
    End Property
End Class
End Namespace
