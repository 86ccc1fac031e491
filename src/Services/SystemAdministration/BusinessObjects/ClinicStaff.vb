' Data contract joining a Cln_ID and a StfP_ID under its own ID, with insert audit values and two
' arrays of ClinicStaffRole entries; one array is named for deleted entries. StaffPerson carries
' arrays of this type. Unlike the other audited types in this namespace, ClinicStaff has no
' ModifyDt or ModifyStfpID. All properties are plain accessors.
Option Infer On
Option Strict On
Option Explicit On

Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' Contract Name and Namespace are explicit, so the serialized type name is independent of the
    ''' VB class name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     DataContractAttribute(Name:="ClinicStaff", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
        Public Class ClinicStaff
        Inherits WICBusinessObject

        ''' <summary>
        ''' Both arrays default to Nothing and hold references to whatever arrays are assigned.
        ''' Entries are not cross-checked between the two lists.
        ''' </summary>
        Private ClinicStaffRoleDeletedListField() As ClinicStaffRole
        Private ClinicStaffRoleListField() As ClinicStaffRole
        ''' <summary>
        ''' Cln_ID is used as it stands; nothing in this class validates or resolves it.
        ''' </summary>
        Private Cln_IDField As Guid
        Private IDField As Guid
        Private InsertDtField As Date
        Private InsertStfpIDField As Guid
        ''' <summary>
        ''' The element name keeps the capital P in "StfP_ID", which differs by case from BFPC's
        ''' "Stfp_ID".
        ''' </summary>
        Private StfP_IDField As Guid

        ''' <summary>
        ''' Deserialized instances bypass this constructor.
        ''' </summary>
        Public Sub New()
        End Sub

        <DataMemberAttribute()> _
        Public Property ClinicStaffRoleDeletedList() As ClinicStaffRole()
            Get
                Return Me.ClinicStaffRoleDeletedListField
            End Get
            Set(ByVal value As ClinicStaffRole())
                Me.ClinicStaffRoleDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' If the same ClinicStaffRole instance is placed twice, the default serializer writes it
        ''' twice, and it reads back as two separate objects.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property ClinicStaffRoleList() As ClinicStaffRole()
            Get
                Return Me.ClinicStaffRoleListField
            End Get
            Set(ByVal value As ClinicStaffRole())
                Me.ClinicStaffRoleListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Cln_ID() As Guid
            Get
                Return Me.Cln_IDField
            End Get
            Set(ByVal value As Guid)
                Me.Cln_IDField = value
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
        Public Property StfP_ID() As Guid
            Get
                Return Me.StfP_IDField
            End Get
            Set(ByVal value As Guid)
                Me.StfP_IDField = value
            End Set
        End Property

    End Class
End Namespace
