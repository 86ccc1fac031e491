' Carries one StaffClinics record: the Cln_ID, LA_ID and StfP_ID Guids, the numeric FFClinicID and
' FFLocalAgencyID, two display names and a status string. It nests arrays of StaffRoles, which in
' turn nest arrays of StaffRoleUnitPermissions, so serializing one StaffClinics object writes a
' three-level tree. StaffRolesList and StaffRolesDeletedList travel as two separate arrays, and
' each element is written in full.
Option Strict Off
Option Explicit On


Imports System
Imports TALMEBEX.Services.Base.BusinessObjects


Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' This type and StaffRoles share the same namespace string, which the serializer uses together
    ''' with each Name to resolve the nested types.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="StaffClinics", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Serv"& _
        "ices.SystemAdministration.BusinessObjects")>  _
    Public Class StaffClinics
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        Private Cln_IDField As System.Guid
        
        ''' <summary>
        ''' FFClinicID is an Integer but FFLocalAgencyID below is a Short, so agency values are
        ''' limited to -32768 through 32767. Assigning 40000 throws an OverflowException.
        ''' </summary>
        Private FFClinicIDField As Integer
        
        Private FFLocalAgencyIDField As Short
        
        Private IDField As System.Guid
        
        Private LA_IDField As System.Guid
        
        Private LocalAgencyNameField As String
        
        Private NameField As String
        
        ''' <summary>
        ''' Nothing in this class keeps StaffRolesDeletedListField and StaffRolesListField disjoint,
        ''' so the same StaffRoles object may sit in both arrays.
        ''' </summary>
        Private StaffRolesDeletedListField() As StaffRoles
        
        ''' <summary>
        ''' Either array may be Nothing. Nothing is written as nil and an empty array as an empty
        ''' element, so the two stay distinct after a round trip.
        ''' </summary>
        Private StaffRolesListField() As StaffRoles
        
        ''' <summary>
        ''' Status is a free string, and no set of allowed values is enforced here.
        ''' </summary>
        Private StatusField As String
        
        Private StfP_IDField As System.Guid
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Cln_ID() As System.Guid
            Get
                Return Me.Cln_IDField
            End Get
            Set
                Me.Cln_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FFClinicID() As Integer
            Get
                Return Me.FFClinicIDField
            End Get
            Set
                Me.FFClinicIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FFLocalAgencyID() As Short
            Get
                Return Me.FFLocalAgencyIDField
            End Get
            Set
                Me.FFLocalAgencyIDField = value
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
        Public Property LA_ID() As System.Guid
            Get
                Return Me.LA_IDField
            End Get
            Set
                Me.LA_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LocalAgencyName() As String
            Get
                Return Me.LocalAgencyNameField
            End Get
            Set
                Me.LocalAgencyNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                Me.NameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StaffRolesDeletedList() As StaffRoles()
            Get
                ' Returns the stored array itself, so replacing an element through the getter
                ' changes this object's roles.
                Return Me.StaffRolesDeletedListField
            End Get
            Set
                Me.StaffRolesDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StaffRolesList() As StaffRoles()
            Get
                Return Me.StaffRolesListField
            End Get
            Set
                Me.StaffRolesListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                Me.StatusField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StfP_ID() As System.Guid
            Get
                Return Me.StfP_IDField
            End Get
            Set
                Me.StfP_IDField = value
            End Set
        End Property
    End Class
    
End Namespace
