' Carries a security user across the service boundary: a Guid ID, a string UserID, name parts, a
' job title code and two further Guid links, CSR_ID and Role_ID. The name is held in four separate
' strings, so any full name is assembled by the caller and each part may be Nothing on its own.
' All values pass through their properties unchanged.
Option Strict Off
Option Explicit On

Imports System
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' The serializer matches this contract by the Name and Namespace given here, not by the class
    ''' name. Renaming the class alone leaves the wire format as it is, but changing either
    ''' attribute value changes it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SecurityUser", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Serv"& _ 
        "ices.SystemAdministration.BusinessObjects")>  _
    Public Class SecurityUser
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        Private CSR_IDField As System.Guid
        
        Private FirstNameField As String
        
        ''' <summary>
        ''' Two identifiers coexist here: ID is a Guid while UserID is a free string, and the class
        ''' does not relate one to the other.
        ''' </summary>
        Private IDField As System.Guid
        
        Private JobTitleCdField As String
        
        Private LastNameField As String
        
        ''' <summary>
        ''' LastNameSuffix and MiddleInitial are plain strings with no length limit enforced here,
        ''' so a longer value passes through unchanged.
        ''' </summary>
        Private LastNameSuffixField As String
        
        Private MiddleInitialField As String
        
        ''' <summary>
        ''' A single Role_ID means a user object carries exactly one role link. StaffRoles carries a
        ''' Role_ID of its own.
        ''' </summary>
        Private Role_IDField As System.Guid
        
        Private UserIDField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CSR_ID() As System.Guid
            Get
                Return Me.CSR_IDField
            End Get
            Set
                Me.CSR_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                Me.FirstNameField = value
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property JobTitleCd() As String
            Get
                Return Me.JobTitleCdField
            End Get
            Set
                Me.JobTitleCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set
                Me.LastNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastNameSuffix() As String
            Get
                Return Me.LastNameSuffixField
            End Get
            Set
                Me.LastNameSuffixField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MiddleInitial() As String
            Get
                Return Me.MiddleInitialField
            End Get
            Set
                Me.MiddleInitialField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Role_ID() As System.Guid
            Get
                Return Me.Role_IDField
            End Get
            Set
                Me.Role_IDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading or writing this property touches only UserIDField, and no trimming or case
        ''' change is applied.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserID() As String
            Get
                Return Me.UserIDField
            End Get
            Set
                Me.UserIDField = value
            End Set
        End Property
    End Class
    
End Namespace
