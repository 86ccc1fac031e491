' Holds a city's name and Guid identifier as a serializable record, so each value crosses the
' service boundary through its property getter and setter.
Option Strict Off
Option Explicit On


Imports System
Imports TALMEBEX.Services.Base.BusinessObjects


Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' The serializer matches on the contract Name and the namespace built from the two joined
    ''' string pieces. If either differs from the peer's, incoming XML will not map onto this type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="City", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Serv"& _ 
        "ices.SystemAdministration.BusinessObjects")>  _
    Public Class City
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        Private CityNameField As String
        
        Private IDField As System.Guid
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CityName() As String
            Get
                Return Me.CityNameField
            End Get
            Set
                Me.CityNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
    End Class
    
End Namespace
