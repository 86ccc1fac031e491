' Carries one staff role entry: its own ID, a ClnStfp_ID link, a Role_ID, a display name and two
' arrays of StaffRoleUnitPermissions. It is the middle level of the tree under StaffClinics, so a
' StaffRoles object is serialized with every permission element it holds. The class stores values
' as given and applies no checks.
Option Strict Off
Option Explicit On

Imports System
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="StaffRoles", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Serv"& _
        "ices.SystemAdministration.BusinessObjects")> _
    Public Class StaffRoles
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' A plain Guid rather than an object reference, so the StaffClinics entry that holds this
        ''' role cannot be reached from here.
        ''' </summary>
        Private ClnStfp_IDField As System.Guid
        
        Private IDField As System.Guid
        
        Private NameField As String
        
        Private Role_IDField As System.Guid
        
        ''' <summary>
        ''' Kept separate from StaffRoleUnitPermissionsListField with no rule tying the two, so an
        ''' element may appear in either, both or neither.
        ''' </summary>
        Private StaffRoleUnitPermissionsDeletedListField() As StaffRoleUnitPermissions
        
        Private StaffRoleUnitPermissionsListField() As StaffRoleUnitPermissions
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClnStfp_ID() As System.Guid
            Get
                Return Me.ClnStfp_IDField
            End Get
            Set
                Me.ClnStfp_IDField = value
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
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                Me.NameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Role_ID() As System.Guid
            Get
                Return Me.Role_IDField
            End Get
            Set
                Me.Role_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StaffRoleUnitPermissionsDeletedList() As StaffRoleUnitPermissions()
            Get
                Return Me.StaffRoleUnitPermissionsDeletedListField
            End Get
            Set
                Me.StaffRoleUnitPermissionsDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StaffRoleUnitPermissionsList() As StaffRoleUnitPermissions()
            Get
                ' The getter hands back the stored array, not a copy, so changes made to its
                ' elements are changes to this role.
                Return Me.StaffRoleUnitPermissionsListField
            End Get
            Set
                Me.StaffRoleUnitPermissionsListField = value
            End Set
        End Property
    End Class
End Namespace
