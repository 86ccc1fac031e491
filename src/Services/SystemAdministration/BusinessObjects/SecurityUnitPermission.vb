' Carries one permission record for serialization: a grid of 21 nullable Boolean flags. There are
' seven actions (Delete, DeleteToday, Edit, EditToday, Execute, New, View) for each of three
' scopes named Clinic, LA and State. Alongside the flags it holds its own ID, optional Role_ID and
' Unit_ID links, and insert and modify stamps. Every property reads or writes one backing field
' with no checks, so no flag implies another; Edit can be True while View is False. Each flag can
' be True, False or Nothing, so every reader decides how Nothing is treated.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization
Imports WicBase = TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

  ''' <summary>
  ''' Flags are serialized after the base class's members in ordinal name order. The sequence is the
  ''' Clinic flags, ID and Insert stamps, LA flags, Modify stamps, Role_ID, State flags, then
  ''' Unit_ID. Renaming a flag moves it within that order.
  ''' </summary>
  <DebuggerStepThrough()> _
  <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
  <DataContract(Name:="SecurityUnitPermission", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
  Public Class SecurityUnitPermission
    Inherits WicBase.WICBusinessObject

    ''' <summary>
    ''' Three-state flag. In VB, If p.ClinicDeleteIn Then skips its block when the value is Nothing.
    ''' If Not p.ClinicDeleteIn Then also skips it, because Not Nothing is Nothing, so Nothing acts
    ''' as neither granted nor denied in those two tests. GetValueOrDefault() maps Nothing to False.
    ''' </summary>
    Private ClinicDeleteInField As System.Nullable(Of Boolean)

    ''' <summary>
    ''' DeleteToday and EditToday are separate fields from Delete and Edit; nothing here derives one
    ''' from the other, so ClinicDeleteIn True with ClinicDeleteTodayIn Nothing is a valid state.
    ''' </summary>
    Private ClinicDeleteTodayInField As System.Nullable(Of Boolean)

    Private ClinicEditInField As System.Nullable(Of Boolean)

    Private ClinicEditTodayInField As System.Nullable(Of Boolean)

    ''' <summary>
    ''' Combining flags follows VB three-valued logic: Nothing OrElse True gives True and Nothing
    ''' AndAlso False gives False, but Nothing AndAlso True gives Nothing.
    ''' </summary>
    Private ClinicExecuteInField As System.Nullable(Of Boolean)

    Private ClinicNewInField As System.Nullable(Of Boolean)

    Private ClinicViewInField As System.Nullable(Of Boolean)

    ''' <summary>
    ''' ID is a plain Guid, Guid.Empty until set, unlike the nullable Role_ID and Unit_ID.
    ''' </summary>
    Private IDField As System.Guid

    Private InsertDtField As Date

    Private InsertStfpIDField As System.Guid

    ''' <summary>
    ''' The LA group repeats the same seven actions as the Clinic group in its own independent
    ''' fields.
    ''' </summary>
    Private LADeleteInField As System.Nullable(Of Boolean)

    Private LADeleteTodayInField As System.Nullable(Of Boolean)

    Private LAEditInField As System.Nullable(Of Boolean)

    Private LAEditTodayInField As System.Nullable(Of Boolean)

    Private LAExecuteInField As System.Nullable(Of Boolean)

    Private LANewInField As System.Nullable(Of Boolean)

    Private LAViewInField As System.Nullable(Of Boolean)

    Private ModifyDtField As Date

    Private ModifyStfpIDField As System.Guid

    ''' <summary>
    ''' Nothing here means no role link and is distinct from Guid.Empty; HasValue separates the two,
    ''' and reading Role_ID.Value throws InvalidOperationException when there is no value.
    ''' </summary>
    Private Role_IDField As System.Nullable(Of System.Guid)

    ''' <summary>
    ''' The State group is the third copy of the seven actions; adding or renaming an action in one
    ''' group leaves the other two unchanged unless they are edited as well.
    ''' </summary>
    Private StateDeleteInField As System.Nullable(Of Boolean)

    Private StateDeleteTodayInField As System.Nullable(Of Boolean)

    Private StateEditInField As System.Nullable(Of Boolean)

    Private StateEditTodayInField As System.Nullable(Of Boolean)

    Private StateExecuteInField As System.Nullable(Of Boolean)

    Private StateNewInField As System.Nullable(Of Boolean)

    Private StateViewInField As System.Nullable(Of Boolean)

    ''' <summary>
    ''' Both link fields can be Nothing at once, so a permission tied to neither a role nor a unit
    ''' can be represented.
    ''' </summary>
    Private Unit_IDField As System.Nullable(Of System.Guid)

    ''' <summary>
    ''' Returns the Nullable value as stored. GetValueOrDefault(True) treats a missing flag as
    ''' granted and GetValueOrDefault() treats it as denied, so each reading site makes that choice.
    ''' </summary>
    <DataMember()> _
    Public Property ClinicDeleteIn() As System.Nullable(Of Boolean)
      Get
        Return Me.ClinicDeleteInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.ClinicDeleteInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ClinicDeleteTodayIn() As System.Nullable(Of Boolean)
      Get
        Return Me.ClinicDeleteTodayInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.ClinicDeleteTodayInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ClinicEditIn() As System.Nullable(Of Boolean)
      Get
        Return Me.ClinicEditInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.ClinicEditInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ClinicEditTodayIn() As System.Nullable(Of Boolean)
      Get
        Return Me.ClinicEditTodayInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.ClinicEditTodayInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ClinicExecuteIn() As System.Nullable(Of Boolean)
      Get
        Return Me.ClinicExecuteInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.ClinicExecuteInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ClinicNewIn() As System.Nullable(Of Boolean)
      Get
        Return Me.ClinicNewInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.ClinicNewInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property ClinicViewIn() As System.Nullable(Of Boolean)
      Get
        Return Me.ClinicViewInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.ClinicViewInField = value
      End Set
    End Property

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
    Public Property LADeleteIn() As System.Nullable(Of Boolean)
      Get
        Return Me.LADeleteInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.LADeleteInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property LADeleteTodayIn() As System.Nullable(Of Boolean)
      Get
        Return Me.LADeleteTodayInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.LADeleteTodayInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property LAEditIn() As System.Nullable(Of Boolean)
      Get
        Return Me.LAEditInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.LAEditInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property LAEditTodayIn() As System.Nullable(Of Boolean)
      Get
        Return Me.LAEditTodayInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.LAEditTodayInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property LAExecuteIn() As System.Nullable(Of Boolean)
      Get
        Return Me.LAExecuteInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.LAExecuteInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property LANewIn() As System.Nullable(Of Boolean)
      Get
        Return Me.LANewInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.LANewInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property LAViewIn() As System.Nullable(Of Boolean)
      Get
        Return Me.LAViewInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.LAViewInField = value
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
    Public Property Role_ID() As System.Nullable(Of System.Guid)
      Get
        Return Me.Role_IDField
      End Get
      Set(value As System.Nullable(Of System.Guid))
        Me.Role_IDField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StateDeleteIn() As System.Nullable(Of Boolean)
      Get
        Return Me.StateDeleteInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.StateDeleteInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StateDeleteTodayIn() As System.Nullable(Of Boolean)
      Get
        Return Me.StateDeleteTodayInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.StateDeleteTodayInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StateEditIn() As System.Nullable(Of Boolean)
      Get
        Return Me.StateEditInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.StateEditInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StateEditTodayIn() As System.Nullable(Of Boolean)
      Get
        Return Me.StateEditTodayInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.StateEditTodayInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StateExecuteIn() As System.Nullable(Of Boolean)
      Get
        Return Me.StateExecuteInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.StateExecuteInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StateNewIn() As System.Nullable(Of Boolean)
      Get
        Return Me.StateNewInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.StateNewInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property StateViewIn() As System.Nullable(Of Boolean)
      Get
        Return Me.StateViewInField
      End Get
      Set(value As System.Nullable(Of Boolean))
        Me.StateViewInField = value
      End Set
    End Property

    <DataMember()> _
    Public Property Unit_ID() As System.Nullable(Of System.Guid)
      Get
        Return Me.Unit_IDField
      End Get
      Set(value As System.Nullable(Of System.Guid))
        Me.Unit_IDField = value
      End Set
    End Property
  End Class
End Namespace
