' Moves SystemParameter records between tiers as a serializable data contract, with an exception
' slot and a session GUID. Each property reads or writes one field and does nothing else. Members
' are written alphabetically: EntityException, SessionID, SystemParameterDeletedList,
' SystemParameterList, because the 'e' in SessionID sorts ahead of the 'y' in SystemParameter.
Namespace Services.SystemAdministration.BusinessObjects
<System.Runtime.Serialization.DataContractAttribute(Name:="SystemParametersEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class SystemParametersEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' A derived exception stored here is serialized under its runtime type. The serializer on each
    ''' side must recognise that type, or the operation fails.
    ''' </summary>
    Private EntityExceptionField As System.Exception
    
    Private SessionIDField As System.Guid
    
    ''' <summary>
    ''' Independent of SystemParameterListField; no code here keeps the two arrays disjoint.
    ''' </summary>
    Private SystemParameterDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.SystemParameter
    
    Private SystemParameterListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.SystemParameter
    
    ''' <summary>
    ''' Receives unknown members on read and writes them back on write, so a newer peer's extra data
    ''' stays intact.
    ''' </summary>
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
    Public Property SessionID() As System.Guid
        Get
            Return Me.SessionIDField
        End Get
        Set
            Me.SessionIDField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SystemParameterDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.SystemParameter()
        Get
            Return Me.SystemParameterDeletedListField
        End Get
        Set
            Me.SystemParameterDeletedListField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing when never set or when the message omits the member; a present but empty element
    ''' gives a zero-length array.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SystemParameterList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.SystemParameter()
        Get
            Return Me.SystemParameterListField
        End Get
        Set
            Me.SystemParameterListField = value
        End Set
    End Property
End Class
End Namespace
