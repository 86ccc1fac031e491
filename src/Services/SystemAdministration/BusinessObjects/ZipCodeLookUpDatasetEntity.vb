' Carries lookup data for cities, counties and states as a serializable data contract, with a
' current and a deleted array for each kind, plus a session GUID. The six arrays are separate
' fields: nothing relates a city to a county or state, and each may be Nothing, empty or filled
' regardless of the others. There is no exception slot, Disconnected flag or message list. Each
' property is a plain get/set, and the serializer writes members alphabetically: CityDeletedList,
' CityList, CountyDeletedList, CountyList, SessionID, StateDeletedList, StateList.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
<System.Runtime.Serialization.DataContractAttribute(Name:="ZipCodeLookUpDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class ZipCodeLookUpDatasetEntity
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    Private CityDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.City
    
    ''' <summary>
    ''' 'CityList' sorts before 'CountyDeletedList' because 'i' precedes 'o' at the second letter.
    ''' </summary>
    Private CityListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.City
    
    Private CountyDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.County
    
    Private CountyListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.County
    
    ''' <summary>
    ''' This member falls between the county and state members on the wire, since 'SessionID' sorts
    ''' before 'StateDeletedList' ('e' before 't').
    ''' </summary>
    Private SessionIDField As System.Guid
    
    Private StateDeletedListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.State
    
    Private StateListField() As TALMEBEX.Services.SystemAdministration.BusinessObjects.State
    
    ''' <summary>
    ''' Hidden from designers. The serializer fills it with unknown members on read and writes them
    ''' back on write.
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
    Public Property CityDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.City()
        Get
            Return Me.CityDeletedListField
        End Get
        Set
            ' The setter keeps the caller's array without copying it, so both refer to the same
            ' items.
            Me.CityDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CityList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.City()
        Get
            Return Me.CityListField
        End Get
        Set
            Me.CityListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CountyDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.County()
        Get
            Return Me.CountyDeletedListField
        End Get
        Set
            Me.CountyDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CountyList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.County()
        Get
            Return Me.CountyListField
        End Get
        Set
            Me.CountyListField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The element name comes from the property name, so renaming this property changes the
    ''' contract.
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
    Public Property StateDeletedList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.State()
        Get
            Return Me.StateDeletedListField
        End Get
        Set
            Me.StateDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StateList() As TALMEBEX.Services.SystemAdministration.BusinessObjects.State()
        Get
            ' Returns Nothing if the member was never set and was absent from the incoming
            ' message.
            Return Me.StateListField
        End Get
        Set
            Me.StateListField = value
        End Set
    End Property
End Class
End Namespace
