' Defines two serializable records: a county with its name, an Integer County_Post_Num and two
' arrays of Zipcode, and the Zipcode record those arrays hold. A County travels with its Zipcode
' elements nested inside it, so serializing one writes the whole graph. Each Zipcode carries its
' own county and state Guids, and nothing here checks that they match the County that contains it.
Option Strict Off
Option Explicit On

Imports System
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' Every property marked DataMember is written and read by name. One that is absent from the
    ''' incoming XML is left at its type's default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="County", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Serv"& _
        "ices.SystemAdministration.BusinessObjects")> _
    Public Class County
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        Private CountyNameField As String
        
        Private County_Post_NumField As Integer
        
        Private IDField As System.Guid
        
        ''' <summary>
        ''' Kept apart from ZipcodeListField. Nothing in the class keeps the two arrays disjoint,
        ''' and either may be Nothing when no array was set or sent.
        ''' </summary>
        Private ZipcodeDeletedListField() As Zipcode
        
        Private ZipcodeListField() As Zipcode
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CountyName() As String
            Get
                Return Me.CountyNameField
            End Get
            Set
                Me.CountyNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property County_Post_Num() As Integer
            Get
                Return Me.County_Post_NumField
            End Get
            Set
                Me.County_Post_NumField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ZipcodeDeletedList() As Zipcode()
            Get
                ' Returns the stored array itself, not a copy, so changing an element through this
                ' getter changes the County.
                Return Me.ZipcodeDeletedListField
            End Get
            Set
                Me.ZipcodeDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ZipcodeList() As Zipcode()
            Get
                Return Me.ZipcodeListField
            End Get
            Set
                Me.ZipcodeListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Members serialize in alphabetical order by default, so renaming a property can move its
    ''' element as well as rename it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Zipcode", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Serv"& _
        "ices.SystemAdministration.BusinessObjects")> _
    Public Class Zipcode
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' Nullable, unlike the county and state IDs below, so a zip code may carry no city.
        ''' Nothing is written as an explicit nil element.
        ''' </summary>
        Private City_IDField As System.Nullable(Of System.Guid)
        
        Private County_IDField As System.Guid
        
        Private IDField As System.Guid
        
        Private State_IDField As System.Guid
        
        ''' <summary>
        ''' Stored as an Integer, so a zip code written with leading zeros, such as 01234, is held
        ''' as 1234.
        ''' </summary>
        Private ZIPCODEField As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property City_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.City_IDField
            End Get
            Set
                Me.City_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property County_ID() As System.Guid
            Get
                Return Me.County_IDField
            End Get
            Set
                Me.County_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property State_ID() As System.Guid
            Get
                Return Me.State_IDField
            End Get
            Set
                Me.State_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ZIPCODE() As Integer
            Get
                Return Me.ZIPCODEField
            End Get
            Set
                Me.ZIPCODEField = value
            End Set
        End Property
    End Class
End Namespace
