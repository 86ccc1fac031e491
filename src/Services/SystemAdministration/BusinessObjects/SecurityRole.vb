' Carries one security role for serialization: its ID, name, status, insert and modify stamps, and
' four arrays. The arrays hold current and deleted SecurityUnitPermission items and current and
' deleted SecurityUser items. Every property reads or writes one backing field, and each array is
' stored by reference, without copying.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization
Imports WicBase = TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

  <DebuggerStepThrough()> _
  <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
  <DataContract(Name:="SecurityRole", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
  Public Class SecurityRole
    Inherits WicBase.WICBusinessObject

    ''' <summary>
    ''' Non-nullable Guid, while SecurityUnitPermission.Role_ID is Nullable(Of Guid). In VB,
    ''' p.Role_ID = role.ID gives Nothing when Role_ID is Nothing, and If treats that as False, so a
    ''' permission with no Role_ID matches no role in such a test.
    ''' </summary>
    Private IDField As System.Guid

    Private InsertDtField As Date

    Private InsertStfpIDField As System.Guid

    Private ModifyDtField As Date

    Private ModifyStfpIDField As System.Guid

    Private NameField As String

    ''' <summary>
    ''' Each deleted list is independent of its matching current list; this class does not keep them
    ''' disjoint, and Nothing and an empty array serialize as different elements.
    ''' </summary>
    Private SecurityUnitPermissionDeletedListField() As SecurityUnitPermission

    Private SecurityUnitPermissionListField() As SecurityUnitPermission

    Private SecurityUserDeletedListField() As SecurityUser

    ''' <summary>
    ''' Holds SecurityUser items by reference, so the serializer writes whatever elements the array
    ''' holds at that moment, including changes made through another reference to it.
    ''' </summary>
    Private SecurityUserListField() As SecurityUser

    ''' <summary>
    ''' Status is a free string; no set of allowed values is enforced here.
    ''' </summary>
    Private StatusField As String

    <DataMember()> _
    Public Property ID() As System.Guid
      Get
        Return Me.IDField
      End Get
      Set(value As System.Guid)
        Me.IDField = value
      End Set
    End Property

    <DataMember()> _
    Public Property InsertDt() As Date
      Get
        Return Me.InsertDtField
      End Get
      Set(value As Date)
        Me.InsertDtField = value
      End Set
    End Property

    <DataMember()> _
    Public Property InsertStfpID() As System.Guid
      Get
        Return Me.InsertStfpIDField
      End Get
      Set(value As System.Guid)
        Me.InsertStfpIDField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ModifyDt() As Date
      Get
        Return Me.ModifyDtField
      End Get
      Set(value As Date)
        Me.ModifyDtField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ModifyStfpID() As System.Guid
      Get
        Return Me.ModifyStfpIDField
      End Get
      Set(value As System.Guid)
        Me.ModifyStfpIDField = value
      End Set
    End Property

    <DataMember()> _
    Public Property Name() As String
      Get
        Return Me.NameField
      End Get
      Set(value As String)
        Me.NameField = value
      End Set
    End Property

    ''' <summary>
    ''' Returns the stored array itself, so replacing an element in place bypasses the setter
    ''' entirely.
    ''' </summary>
    <DataMember()> _
    Public Property SecurityUnitPermissionDeletedList() As SecurityUnitPermission()
      Get
        Return Me.SecurityUnitPermissionDeletedListField
      End Get
      Set(value() As SecurityUnitPermission)
        Me.SecurityUnitPermissionDeletedListField = value
      End Set
    End Property

    <DataMember()> _
    Public Property SecurityUnitPermissionList() As SecurityUnitPermission()
      Get
        Return Me.SecurityUnitPermissionListField
      End Get
      Set(value() As SecurityUnitPermission)
        Me.SecurityUnitPermissionListField = value
      End Set
    End Property

    <DataMember()> _
    Public Property SecurityUserDeletedList() As SecurityUser()
      Get
        Return Me.SecurityUserDeletedListField
      End Get
      Set(value() As SecurityUser)
        Me.SecurityUserDeletedListField = value
      End Set
    End Property

    <DataMember()> _
    Public Property SecurityUserList() As SecurityUser()
      Get
        Return Me.SecurityUserListField
      End Get
      Set(value() As SecurityUser)
        Me.SecurityUserListField = value
      End Set
    End Property

    <DataMember()> _
    Public Property Status() As String
      Get
        Return Me.StatusField
      End Get
      Set(value As String)
        Me.StatusField = value
      End Set
    End Property
  End Class
End Namespace
