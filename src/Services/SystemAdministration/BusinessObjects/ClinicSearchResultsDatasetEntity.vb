' Packages clinic search results for transport as a serializable data contract: a list and a
' deleted list of ClinicSearch, a Disconnected flag, service message strings and a session GUID.
' Each property is a bare accessor over its own field. Nothing validates, copies or links the two
' arrays, so any overlap or duplicates between them pass through untouched. The serializer writes
' the members alphabetically, with ClinicSearchDeletedList first and SessionID last.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
''' <summary>
''' The Name and Namespace here fix the XML identity of the contract. Renaming the class leaves the
''' wire name unchanged, but changing either value breaks peers that expect the old one.
''' </summary>
<System.Runtime.Serialization.DataContractAttribute(Name:="ClinicSearchResultsDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class ClinicSearchResultsDatasetEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    Private ClinicSearchDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicSearch
    
    Private ClinicSearchListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicSearch
    
    ''' <summary>
    ''' Stays False when an incoming message omits the member, because no member is marked required.
    ''' </summary>
    Private DisconnectedField As Boolean
    
    ''' <summary>
    ''' An absent element deserializes to Nothing, while an empty element yields a zero-length
    ''' array, so readers must handle both.
    ''' </summary>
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
    Public Property ClinicSearchDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicSearch()
        Get
            Return Me.ClinicSearchDeletedListField
        End Get
        Set
            Me.ClinicSearchDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ClinicSearchList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicSearch()
        Get
            Return Me.ClinicSearchListField
        End Get
        Set
            Me.ClinicSearchListField = value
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
