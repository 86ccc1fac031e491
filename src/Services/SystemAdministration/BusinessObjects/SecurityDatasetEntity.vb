' Carries security roles and security units together as a serializable data contract: an active
' and a deleted array for each, an exception slot and a session GUID. The four arrays are
' independent fields. Nothing links a unit to a role or checks counts, so any mix of Nothing,
' empty and filled arrays is possible. Each property is a plain get/set. Serialization order is
' alphabetical: EntityException, SecurityRoleDeletedList, SecurityRoleList,
' SecurityUnitDeletedList, SecurityUnitList, SessionID.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
<System.Runtime.Serialization.DataContractAttribute(Name:="SecurityDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class SecurityDatasetEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Typed as System.Exception, so a derived exception is serialized under its actual type. Both
    ''' ends must be able to resolve that type, or the write or read fails.
    ''' </summary>
    Private EntityExceptionField As System.Exception
    
    Private SecurityRoleDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.SecurityRole
    
    Private SecurityRoleListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.SecurityRole
    
    ''' <summary>
    ''' Unit and role arrays serialize as separate elements even though they share this one object.
    ''' </summary>
    Private SecurityUnitDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.SecurityUnit
    
    Private SecurityUnitListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.SecurityUnit
    
    Private SessionIDField As System.Guid
    
    ''' <summary>
    ''' Kept out of property grids. The serializer still uses it to preserve unknown members across
    ''' a round trip.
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
    Public Property SecurityRoleDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.SecurityRole()
        Get
            Return Me.SecurityRoleDeletedListField
        End Get
        Set
            Me.SecurityRoleDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SecurityRoleList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.SecurityRole()
        Get
            Return Me.SecurityRoleListField
        End Get
        Set
            Me.SecurityRoleListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SecurityUnitDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.SecurityUnit()
        Get
            Return Me.SecurityUnitDeletedListField
        End Get
        Set
            ' The setter keeps the array reference as given, without copying it or checking for
            ' Nothing.
            Me.SecurityUnitDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SecurityUnitList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.SecurityUnit()
        Get
            Return Me.SecurityUnitListField
        End Get
        Set
            Me.SecurityUnitListField = value
        End Set
    End Property
    
    ''' <summary>
    ''' 'SecurityUnitList' sorts before 'SessionID' because 'c' precedes 's' at the third letter,
    ''' which is why this member serializes last.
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
