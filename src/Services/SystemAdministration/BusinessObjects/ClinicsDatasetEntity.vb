' Moves clinic records between tiers as a serializable data contract holding two Clinic arrays, a
' Disconnected flag, service message strings and a session GUID. The class has no logic: each
' property reads or writes a single private field. On deserialization the serializer sets those
' fields directly without running any constructor. Unrecognized members from a sender with a wider
' contract land in ExtensionData and are sent back out when the object is serialized again.
Namespace Services.SystemAdministration.BusinessObjects
<System.Runtime.Serialization.DataContractAttribute(Name:="ClinicsDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class ClinicsDatasetEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Separate from ClinicListField; nothing here ties the two arrays together or compares their
    ''' lengths.
    ''' </summary>
    Private ClinicDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.Clinic
    
    Private ClinicListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.Clinic
    
    Private DisconnectedField As Boolean
    
    Private ServiceMessagesField() As String
    
    Private SessionIDField As System.Guid
    
    ''' <summary>
    ''' Hidden from property browsers and designers, but it still takes part in serialization
    ''' through the interface.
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
    Public Property ClinicDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.Clinic()
        Get
            Return Me.ClinicDeletedListField
        End Get
        Set
            Me.ClinicDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ClinicList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.Clinic()
        Get
            Return Me.ClinicListField
        End Get
        Set
            Me.ClinicListField = value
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
    ''' No property sets an Order, so under alphabetical name order this one serializes last, after
    ''' ServiceMessages ('Ser' sorts before 'Ses').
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
