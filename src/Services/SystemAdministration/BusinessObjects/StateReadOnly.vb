Option Strict Off
Option Explicit On

Imports System
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' Read-only wire record for a state, as GetAllStates returns it in AdminUtilityDatasetEntity.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="StateReadOnly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Serv"& _ 
        "ices.SystemAdministration.BusinessObjects")>  _
    Public Class StateReadOnly
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' Guid is a value type, so an ID that was never set still goes on the wire as the default
        ''' Guid.
        ''' </summary>
        Private IDField As System.Guid
        
        Private StateAbbreviationField As String
        
        Private StateNameField As String
        
        ''' <summary>
        ''' With no Order given, the serializer writes ID, StateAbbreviation and StateName in that
        ''' alphabetical order, after any base contract members. A reader matches them by both name
        ''' and order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No length or format is checked here. Any text that is set is sent as it is, and Nothing
        ''' becomes a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StateAbbreviation() As String
            Get
                Return Me.StateAbbreviationField
            End Get
            Set
                Me.StateAbbreviationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each of the three members keeps its value only in its backing field, and the setters do
        ''' no validation or change notification.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StateName() As String
            Get
                Return Me.StateNameField
            End Get
            Set
                Me.StateNameField = value
            End Set
        End Property
    End Class
End Namespace
