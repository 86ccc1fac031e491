' Data contract for one ClinicStaffRole row linking a ClnStfp_ID to a Role_ID with a Status
' string. It carries full insert and modify audit values. ClinicStaff holds arrays of this type.
' Every property is a plain accessor with no checks.
Option Infer On
Option Strict On
Option Explicit On

Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' The explicit contract identity keeps the wire name stable if the VB class is renamed.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     DataContractAttribute(Name:="ClinicStaffRole", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
        Public Class ClinicStaffRole
        Inherits WICBusinessObject

        ''' <summary>
        ''' ClnStfp_ID is a separate Guid. Putting a role into a ClinicStaff's list does not set or
        ''' check it against that ClinicStaff's ID.
        ''' </summary>
        Private ClnStfp_IDField As Guid
        Private IDField As Guid
        Private InsertDtField As Date
        Private InsertStfpIDField As Guid
        ''' <summary>
        ''' ModifyDt and ModifyStfpID are non-nullable, so a newly built role still serializes them
        ''' with type defaults.
        ''' </summary>
        Private ModifyDtField As Date
        Private ModifyStfpIDField As Guid
        Private Role_IDField As Guid
        ''' <summary>
        ''' Status is a free string, and no allowed values are enforced here.
        ''' </summary>
        Private StatusField As String

        ''' <summary>
        ''' Not run during deserialization.
        ''' </summary>
        Public Sub New()
        End Sub

        <DataMemberAttribute()> _
        Public Property ClnStfp_ID() As Guid
            Get
                Return Me.ClnStfp_IDField
            End Get
            Set(ByVal value As Guid)
                Me.ClnStfp_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ID() As Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Guid)
                Me.IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(ByVal value As Date)
                Me.InsertDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property InsertStfpID() As Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set(ByVal value As Guid)
                Me.InsertStfpIDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set(ByVal value As Date)
                Me.ModifyDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ModifyStfpID() As Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set(ByVal value As Guid)
                Me.ModifyStfpIDField = value
            End Set
        End Property

        ''' <summary>
        ''' Role_ID has the same name as the AvailableRoleUnit member, but nothing in this class
        ''' ties the two together.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property Role_ID() As Guid
            Get
                Return Me.Role_IDField
            End Get
            Set(ByVal value As Guid)
                Me.Role_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As String)
                Me.StatusField = value
            End Set
        End Property

    End Class
End Namespace
