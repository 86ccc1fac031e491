' Carries StaffClinics records as a serializable data contract with an exception slot and a
' session GUID; it has no Disconnected flag or message strings. Every property is a direct field
' accessor. Nothing here checks that the session ID or the lists are set before use. Serialized
' order follows member names alphabetically: EntityException, SessionID, StaffClinicsDeletedList,
' StaffClinicsList ('e' sorts before 't').
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
<System.Runtime.Serialization.DataContractAttribute(Name:="LoginDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class LoginDatasetEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' A derived exception assigned here goes on the wire under its own type. The serializer at
    ''' each end must know that type, or serialization fails.
    ''' </summary>
    Private EntityExceptionField As System.Exception
    
    Private SessionIDField As System.Guid
    
    ''' <summary>
    ''' Nothing until it is assigned or deserialized from a message that contains it.
    ''' </summary>
    Private StaffClinicsDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.StaffClinics
    
    Private StaffClinicsListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.StaffClinics
    
    ''' <summary>
    ''' Kept out of the designer's property list; serialization still reaches it through
    ''' IExtensibleDataObject.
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
    Public Property StaffClinicsDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.StaffClinics()
        Get
            Return Me.StaffClinicsDeletedListField
        End Get
        Set
            Me.StaffClinicsDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StaffClinicsList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.StaffClinics()
        Get
            Return Me.StaffClinicsListField
        End Get
        Set
            ' Stores the array reference directly, with no copy and no null check.
            Me.StaffClinicsListField = value
        End Set
    End Property
End Class
End Namespace
