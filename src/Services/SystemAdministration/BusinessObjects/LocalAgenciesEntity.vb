' Holds LocalAgency records for transport as a serializable data contract, plus a Disconnected
' flag, service message strings and a session GUID. Properties are bare accessors over private
' fields, so the entity is only as consistent as whoever fills it: the service, the caller or the
' serializer. Alphabetical serialization puts Disconnected first, then LocalAgencyDeletedList,
' LocalAgencyList, ServiceMessages and SessionID ('r' sorts before 's').
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
''' <summary>
''' The contract name matches the class name, but only the attribute value counts on the wire.
''' </summary>
<System.Runtime.Serialization.DataContractAttribute(Name:="LocalAgenciesEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class LocalAgenciesEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    Private DisconnectedField As Boolean
    
    ''' <summary>
    ''' An array independent of LocalAgencyListField; the entity never moves items between the two.
    ''' </summary>
    Private LocalAgencyDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgency
    
    Private LocalAgencyListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgency
    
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
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Disconnected() As Boolean
        Get
            Return Me.DisconnectedField
        End Get
        Set
            ' A plain Boolean with no change notification, so nothing reacts when it flips.
            Me.DisconnectedField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property LocalAgencyDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgency()
        Get
            Return Me.LocalAgencyDeletedListField
        End Get
        Set
            Me.LocalAgencyDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property LocalAgencyList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgency()
        Get
            Return Me.LocalAgencyListField
        End Get
        Set
            ' The reference passed in is kept as is, so the caller and this object share one
            ' array.
            Me.LocalAgencyListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ServiceMessages() As String()
        Get
            Return Me.ServiceMessagesField
        End Get
        Set
            ' Nothing and a zero-length array remain distinct after a round trip.
            Me.ServiceMessagesField = value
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
