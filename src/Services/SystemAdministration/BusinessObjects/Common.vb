' Declares data contracts for serialization with the DataContractSerializer: staff role and unit
' flags, food rules with their product and participant-profile rows, participant profiles, product
' categories, authorization keys, sync groups and laptops. Each class is a property bag in which
' every public property reads or writes exactly one private backing field, with no validation,
' conversion or side effect. Values move on the wire by the contract Name and Namespace strings
' and by each property's name, not by the VB namespace. Parent types hold child arrays in pairs, a
' current list and a deleted list, filled and read only by code outside these classes. Every class
' derives from WICBusinessObject.
Imports Microsoft.VisualBasic
Imports System

Namespace Services.SystemAdministration.BusinessObjects
#Region "Staff Enrollment Business Objects"
    ''' <summary>
    ''' On the wire, the type is identified by the Name and Namespace in this DataContract
    ''' attribute, not by the VB class name. Renaming the class leaves the contract unchanged, but
    ''' editing either string stops this type from matching payloads or peers that still use the old
    ''' strings. The serializer builds instances without running a constructor, so a field
    ''' initializer added here would not run on deserialized objects. DebuggerStepThrough makes the
    ''' debugger step over these accessors instead of into them.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="StaffRoleUnitPermissions", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class StaffRoleUnitPermissions
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        ''' <summary>
        ''' A free-form code string that is stored and returned unchanged; no accessor checks its
        ''' length or its allowed values.
        ''' </summary>
        Private BusinessServiceCdField As String
        ''' <summary>
        ''' Twenty-four of the flags are Nullable(Of Boolean), eight each under the Clinic, LA and
        ''' State prefixes, so each can be True, False or Nothing. Nothing is what a new instance
        ''' holds. It is also what a deserialized instance holds when that element was absent or
        ''' nil, which keeps "not set" apart from an explicit False.
        ''' </summary>
        Private ClinicDeleteInField As System.Nullable(Of Boolean)
        Private ClinicDeleteTodayInField As System.Nullable(Of Boolean)
        Private ClinicEditInField As System.Nullable(Of Boolean)
        Private ClinicEditTodayInField As System.Nullable(Of Boolean)
        Private ClinicExecuteInField As System.Nullable(Of Boolean)
        ''' <summary>
        ''' The flag with no action word in each prefix group, ClinicIn here, is stored exactly like
        ''' its siblings. Nothing in this class derives the other flags from it or checks that the
        ''' eight in a group agree.
        ''' </summary>
        Private ClinicInField As System.Nullable(Of Boolean)
        Private ClinicNewInField As System.Nullable(Of Boolean)
        Private ClinicViewInField As System.Nullable(Of Boolean)
        ''' <summary>
        ''' Unlike the prefixed flags, this is a plain Boolean. It cannot express "not set": a new
        ''' or partially deserialized instance simply reads False.
        ''' </summary>
        Private DisconnectedInField As Boolean
        ''' <summary>
        ''' Guid.Empty until assigned. No accessor generates an ID or rejects Guid.Empty, so a
        ''' caller that needs a unique key must set one itself.
        ''' </summary>
        Private IDField As System.Guid
        Private LADeleteInField As System.Nullable(Of Boolean)
        Private LADeleteTodayInField As System.Nullable(Of Boolean)
        Private LAEditInField As System.Nullable(Of Boolean)
        Private LAEditTodayInField As System.Nullable(Of Boolean)
        Private LAExecuteInField As System.Nullable(Of Boolean)
        Private LAInField As System.Nullable(Of Boolean)
        Private LANewInField As System.Nullable(Of Boolean)
        Private LAViewInField As System.Nullable(Of Boolean)
        ''' <summary>
        ''' Stored as given. It may be Nothing, and no accessor trims or validates it.
        ''' </summary>
        Private NameField As String
        ''' <summary>
        ''' Nullable so that "no role" can be Nothing rather than Guid.Empty. Test HasValue first,
        ''' because reading .Value on Nothing throws InvalidOperationException.
        ''' </summary>
        Private Role_IDField As System.Nullable(Of System.Guid)
        Private StateDeleteInField As System.Nullable(Of Boolean)
        Private StateDeleteTodayInField As System.Nullable(Of Boolean)
        Private StateEditInField As System.Nullable(Of Boolean)
        Private StateEditTodayInField As System.Nullable(Of Boolean)
        Private StateExecuteInField As System.Nullable(Of Boolean)
        Private StateInField As System.Nullable(Of Boolean)
        Private StateNewInField As System.Nullable(Of Boolean)
        Private StateViewInField As System.Nullable(Of Boolean)
        ''' <summary>
        ''' TaskIn and TodayIn are plain Booleans like DisconnectedIn, so they default to False and
        ''' cannot be Nothing.
        ''' </summary>
        Private TaskInField As Boolean
        Private TodayInField As Boolean
        ''' <summary>
        ''' Nullable Guid, like Role_ID. Neither is checked against the other, and both may be
        ''' Nothing at once.
        ''' </summary>
        Private Unit_IDField As System.Nullable(Of System.Guid)

        ''' <summary>
        ''' Without an explicit Name, the element name is the property name exactly as spelled, and
        ''' IsRequired defaults to False. A missing element therefore leaves the backing field at
        ''' its type default instead of failing. With no Order set, members are written in ordinal
        ''' alphabetical order, after any data members of the base class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property BusinessServiceCd() As String
            Get
                Return Me.BusinessServiceCdField
            End Get
            Set(ByVal value As String)
                Me.BusinessServiceCdField = value
            End Set
        End Property

        ''' <summary>
        ''' In VB's three-valued logic, an If on a Nullable(Of Boolean) that holds Nothing takes the
        ''' False branch. Combining values gives: True And Nothing is Nothing, False And Nothing is
        ''' False, and True Or Nothing is True. Code that tests these flags directly gets these
        ''' rules unless it calls GetValueOrDefault first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClinicDeleteIn() As System.Nullable(Of Boolean)
            Get
                Return Me.ClinicDeleteInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.ClinicDeleteInField = value
            End Set
        End Property

        ''' <summary>
        ''' The Today variant of Delete is a separate stored value. Setting ClinicDeleteIn to True
        ''' leaves this one at whatever it held, Nothing by default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClinicDeleteTodayIn() As System.Nullable(Of Boolean)
            Get
                Return Me.ClinicDeleteTodayInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.ClinicDeleteTodayInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClinicEditIn() As System.Nullable(Of Boolean)
            Get
                Return Me.ClinicEditInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.ClinicEditInField = value
            End Set
        End Property

        ''' <summary>
        ''' Independent of ClinicEditIn; the setter of one never touches the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClinicEditTodayIn() As System.Nullable(Of Boolean)
            Get
                Return Me.ClinicEditTodayInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.ClinicEditTodayInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClinicExecuteIn() As System.Nullable(Of Boolean)
            Get
                Return Me.ClinicExecuteInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.ClinicExecuteInField = value
            End Set
        End Property

        ''' <summary>
        ''' GetValueOrDefault() returns False for Nothing, while .Value throws
        ''' InvalidOperationException for Nothing. Pick the one that matches how an unset flag
        ''' should behave.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClinicIn() As System.Nullable(Of Boolean)
            Get
                Return Me.ClinicInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.ClinicInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClinicNewIn() As System.Nullable(Of Boolean)
            Get
                Return Me.ClinicNewInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.ClinicNewInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClinicViewIn() As System.Nullable(Of Boolean)
            Get
                Return Me.ClinicViewInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.ClinicViewInField = value
            End Set
        End Property

        ''' <summary>
        ''' Because the backing field is a plain Boolean, a payload that omits this element and one
        ''' that sends False deserialize to the same state.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property DisconnectedIn() As Boolean
            Get
                Return Me.DisconnectedInField
            End Get
            Set(ByVal value As Boolean)
                Me.DisconnectedInField = value
            End Set
        End Property

        ''' <summary>
        ''' A deserialized instance with no ID element reads Guid.Empty here rather than failing,
        ''' since IsRequired is not set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        ''' <summary>
        ''' The LA group mirrors the Clinic group one for one: same eight suffixes, same Nullable(Of
        ''' Boolean) type and the same default of Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LADeleteIn() As System.Nullable(Of Boolean)
            Get
                Return Me.LADeleteInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.LADeleteInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LADeleteTodayIn() As System.Nullable(Of Boolean)
            Get
                Return Me.LADeleteTodayInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.LADeleteTodayInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LAEditIn() As System.Nullable(Of Boolean)
            Get
                Return Me.LAEditInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.LAEditInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LAEditTodayIn() As System.Nullable(Of Boolean)
            Get
                Return Me.LAEditTodayInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.LAEditTodayInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LAExecuteIn() As System.Nullable(Of Boolean)
            Get
                Return Me.LAExecuteInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.LAExecuteInField = value
            End Set
        End Property

        ''' <summary>
        ''' Like ClinicIn, LAIn is only stored. No getter or setter in this class consults it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LAIn() As System.Nullable(Of Boolean)
            Get
                Return Me.LAInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.LAInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LANewIn() As System.Nullable(Of Boolean)
            Get
                Return Me.LANewInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.LANewInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LAViewIn() As System.Nullable(Of Boolean)
            Get
                Return Me.LAViewInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.LAViewInField = value
            End Set
        End Property

        ''' <summary>
        ''' Name is an ordinary data member like the flags, so renaming the property would also
        ''' rename its wire element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set(ByVal value As String)
                Me.NameField = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning a Guid converts it implicitly to Nullable(Of Guid); assigning Nothing clears
        ''' it. Guid.Empty assigned explicitly is kept as a value, so HasValue is True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Role_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.Role_IDField
            End Get
            Set(ByVal value As System.Nullable(Of System.Guid))
                Me.Role_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' The State group follows the same eight-flag pattern as the Clinic and LA groups, with
        ''' the same tri-state defaults.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StateDeleteIn() As System.Nullable(Of Boolean)
            Get
                Return Me.StateDeleteInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.StateDeleteInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StateDeleteTodayIn() As System.Nullable(Of Boolean)
            Get
                Return Me.StateDeleteTodayInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.StateDeleteTodayInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StateEditIn() As System.Nullable(Of Boolean)
            Get
                Return Me.StateEditInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.StateEditInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StateEditTodayIn() As System.Nullable(Of Boolean)
            Get
                Return Me.StateEditTodayInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.StateEditTodayInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StateExecuteIn() As System.Nullable(Of Boolean)
            Get
                Return Me.StateExecuteInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.StateExecuteInField = value
            End Set
        End Property

        ''' <summary>
        ''' StateIn is stored on its own; nothing here links it to the other State flags.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StateIn() As System.Nullable(Of Boolean)
            Get
                Return Me.StateInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.StateInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StateNewIn() As System.Nullable(Of Boolean)
            Get
                Return Me.StateNewInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.StateNewInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StateViewIn() As System.Nullable(Of Boolean)
            Get
                Return Me.StateViewInField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                Me.StateViewInField = value
            End Set
        End Property

        ''' <summary>
        ''' A two-state flag. Nothing assigned from a Nullable(Of Boolean) would have to be
        ''' converted before it can be stored here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TaskIn() As Boolean
            Get
                Return Me.TaskInField
            End Get
            Set(ByVal value As Boolean)
                Me.TaskInField = value
            End Set
        End Property

        ''' <summary>
        ''' TodayIn is stored separately from the *DeleteTodayIn and *EditTodayIn flags; no accessor
        ''' keeps them in step.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TodayIn() As Boolean
            Get
                Return Me.TodayInField
            End Get
            Set(ByVal value As Boolean)
                Me.TodayInField = value
            End Set
        End Property

        ''' <summary>
        ''' Checked nowhere against Role_ID, so any combination of the two, including both Nothing,
        ''' can be stored and serialized.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Unit_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.Unit_IDField
            End Get
            Set(ByVal value As System.Nullable(Of System.Guid))
                Me.Unit_IDField = value
            End Set
        End Property

    End Class
#End Region

#Region "Food Rules Dynamic Menus Business Objects"
    ''' <summary>
    ''' A food rule with three decimal limits and two child arrays, each split into a current list
    ''' and a deleted list. The arrays are passed through by reference and never merged, filtered or
    ''' checked here. Like every contract in this file, a missing element deserializes to the type
    ''' default: Nothing for the arrays and strings, Guid.Empty, Date.MinValue and zero.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="FoodRule", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class FoodRule
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        ''' <summary>
        ''' Both profile arrays default to Nothing, not to an empty array. Code that loops over them
        ''' must test for Nothing first. The serializer sends a Nothing array as a nil element and
        ''' an empty array as an empty element, so a receiver can tell the two apart.
        ''' </summary>
        Private FoodRulePartProfileDeletedListField As FoodRulePartProfile()
        Private FoodRulePartProfileListField As FoodRulePartProfile()
        ''' <summary>
        ''' The product arrays follow the same pairing. Nothing in this class stops one FoodRuleProd
        ''' from appearing in both arrays.
        ''' </summary>
        Private FoodRuleProdDeletedListField As FoodRuleProd()
        Private FoodRuleProdListField As FoodRuleProd()
        Private IDField As System.Guid
        ''' <summary>
        ''' InsertDt and ModifyDt are Date values that default to Date.MinValue. The accessors never
        ''' stamp them, so a caller must set them when they matter.
        ''' </summary>
        Private InsertDtField As Date
        ''' <summary>
        ''' InsertStfpID and ModifyStfpID are plain Guids with no link to any object in this file;
        ''' both read Guid.Empty until assigned.
        ''' </summary>
        Private InsertStfpIDField As System.Guid
        ''' <summary>
        ''' The three constraint numbers are independent decimals. No accessor requires
        ''' Partial1ConstraintNr or Partial2ConstraintNr to be at most MaxConstraintNr, or any of
        ''' them to be non-negative.
        ''' </summary>
        Private MaxConstraintNrField As Decimal
        Private ModifyDtField As Date
        Private ModifyStfpIDField As System.Guid
        Private NameField As String
        Private Partial1ConstraintNrField As Decimal
        Private Partial2ConstraintNrField As Decimal
        Private StatusField As String

        ''' <summary>
        ''' The getter returns the stored array reference itself. Changing an element through the
        ''' returned array changes this object's array, and a later Set replaces the reference
        ''' without copying.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FoodRulePartProfileDeletedList() As FoodRulePartProfile()
            Get
                Return Me.FoodRulePartProfileDeletedListField
            End Get
            Set(ByVal value As FoodRulePartProfile())
                Me.FoodRulePartProfileDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' The current profile list has the same reference semantics as the deleted list above.
        ''' Assigning Nothing clears it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FoodRulePartProfileList() As FoodRulePartProfile()
            Get
                Return Me.FoodRulePartProfileListField
            End Get
            Set(ByVal value As FoodRulePartProfile())
                Me.FoodRulePartProfileListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FoodRuleProdDeletedList() As FoodRuleProd()
            Get
                Return Me.FoodRuleProdDeletedListField
            End Get
            Set(ByVal value As FoodRuleProd())
                Me.FoodRuleProdDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' FoodRuleProd elements serialize under their own FoodRuleProd contract, so changing that
        ''' class's members changes what appears inside this array on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FoodRuleProdList() As FoodRuleProd()
            Get
                Return Me.FoodRuleProdListField
            End Get
            Set(ByVal value As FoodRuleProd())
                Me.FoodRuleProdListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(ByVal value As Date)
                Me.InsertDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.InsertStfpIDField = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal holds up to 28 or 29 significant digits with no rounding in the accessors, so a
        ''' value such as 2.5 round-trips exactly, unlike a Double.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MaxConstraintNr() As Decimal
            Get
                Return Me.MaxConstraintNrField
            End Get
            Set(ByVal value As Decimal)
                Me.MaxConstraintNrField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set(ByVal value As Date)
                Me.ModifyDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.ModifyStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set(ByVal value As String)
                Me.NameField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored without reference to MaxConstraintNr. For example, Partial1ConstraintNr = 10 with
        ''' MaxConstraintNr = 4 is accepted unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Partial1ConstraintNr() As Decimal
            Get
                Return Me.Partial1ConstraintNrField
            End Get
            Set(ByVal value As Decimal)
                Me.Partial1ConstraintNrField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Partial2ConstraintNr() As Decimal
            Get
                Return Me.Partial2ConstraintNrField
            End Get
            Set(ByVal value As Decimal)
                Me.Partial2ConstraintNrField = value
            End Set
        End Property

        ''' <summary>
        ''' A free-form string. The accessors impose no set of allowed values, and Nothing is
        ''' accepted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As String)
                Me.StatusField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' A row linking a food rule to a participant profile by two Guids, with an insert stamp and a
    ''' status string. It has no child arrays and no logic, and its attribute order differs from the
    ''' other classes, which has no effect on the contract.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.Runtime.Serialization.DataContractAttribute(Name:="FoodRulePartProfile", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class FoodRulePartProfile
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        ''' <summary>
        ''' Nothing in this class ties FDR_ID to the ID of the FoodRule whose array holds this row.
        ''' Keeping the two equal is left to the code that builds the arrays.
        ''' </summary>
        Private FDR_IDField As System.Guid
        Private IDField As System.Guid
        Private InsertDtField As Date
        Private InsertStfpIDField As System.Guid
        ''' <summary>
        ''' A non-nullable Guid, so "no profile" can only appear as Guid.Empty, which no accessor
        ''' rejects.
        ''' </summary>
        Private PPro_IDField As System.Guid
        ''' <summary>
        ''' Status is a plain string here as well, set and read without checks.
        ''' </summary>
        Private StatusField As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FDR_ID() As System.Guid
            Get
                Return Me.FDR_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.FDR_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(ByVal value As Date)
                Me.InsertDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.InsertStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property PPro_ID() As System.Guid
            Get
                Return Me.PPro_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.PPro_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As String)
                Me.StatusField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' A row linking a food rule to a product by two Guids, with one decimal quantity and an insert
    ''' stamp. Unlike FoodRulePartProfile it has no Status member, so a status element sent for it
    ''' would not map to any property.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="FoodRuleProd", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class FoodRuleProd
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        ''' <summary>
        ''' As in FoodRulePartProfile, FDR_ID is not checked against the owning FoodRule's ID.
        ''' </summary>
        Private FDR_IDField As System.Guid
        Private IDField As System.Guid
        Private InsertDtField As Date
        Private InsertStfpIDField As System.Guid
        ''' <summary>
        ''' Decimal with no range check. Zero, negative and very precise values such as 0.125 are
        ''' stored exactly as given.
        ''' </summary>
        Private NutritionalEqNrField As Decimal
        ''' <summary>
        ''' A plain Guid; Guid.Empty until a caller assigns a product ID.
        ''' </summary>
        Private Prod_IDField As System.Guid

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FDR_ID() As System.Guid
            Get
                Return Me.FDR_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.FDR_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(ByVal value As Date)
                Me.InsertDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.InsertStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property NutritionalEqNr() As Decimal
            Get
                Return Me.NutritionalEqNrField
            End Get
            Set(ByVal value As Decimal)
                Me.NutritionalEqNrField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Prod_ID() As System.Guid
            Get
                Return Me.Prod_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.Prod_IDField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' A participant profile made of Boolean traits, an optional Guid, an optional age range in
    ''' months stored as bytes, audit stamps, a type code and a status. Nothing in the class
    ''' combines these values or relates them to FoodRulePartProfile.PPro_ID.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ParticipantProfile", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class ParticipantProfile
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        ''' <summary>
        ''' The five Boolean traits are plain Booleans, so each defaults to False and cannot record
        ''' "unknown".
        ''' </summary>
        Private BFExclusiveInField As Boolean
        Private FoodPackageSwitchInField As Boolean
        Private HomelessInField As Boolean
        Private IDField As System.Guid
        Private InsertDtField As Date
        Private InsertStfpIDField As System.Guid
        ''' <summary>
        ''' Nullable Guid; Nothing means no value. Members serialize in ordinal order, so MRx_ID
        ''' comes before MaxAgeMoNr because "R" sorts before "a" in ordinal comparison.
        ''' </summary>
        Private MRx_IDField As System.Nullable(Of System.Guid)
        ''' <summary>
        ''' Both age bounds are Nullable(Of Byte), so each holds Nothing or 0 to 255. No accessor
        ''' checks MinAgeMoNr &lt;= MaxAgeMoNr, so Min 24 with Max 12 is stored as given.
        ''' </summary>
        Private MaxAgeMoNrField As System.Nullable(Of Byte)
        Private MinAgeMoNrField As System.Nullable(Of Byte)
        Private ModifyDtField As Date
        Private ModifyStfpIDField As System.Guid
        Private MultiplesInField As Boolean
        ''' <summary>
        ''' A code string passed through unchanged, with no lookup or validation in this class.
        ''' </summary>
        Private ParticipantTypeCdField As String
        Private SpecialDietInField As Boolean
        Private StatusField As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property BFExclusiveIn() As Boolean
            Get
                Return Me.BFExclusiveInField
            End Get
            Set(ByVal value As Boolean)
                Me.BFExclusiveInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FoodPackageSwitchIn() As Boolean
            Get
                Return Me.FoodPackageSwitchInField
            End Get
            Set(ByVal value As Boolean)
                Me.FoodPackageSwitchInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HomelessIn() As Boolean
            Get
                Return Me.HomelessInField
            End Get
            Set(ByVal value As Boolean)
                Me.HomelessInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(ByVal value As Date)
                Me.InsertDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.InsertStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MRx_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.MRx_IDField
            End Get
            Set(ByVal value As System.Nullable(Of System.Guid))
                Me.MRx_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' Byte caps the value at 255. Under VB's checked conversions, assigning an Integer 300
        ''' here throws OverflowException at run time rather than wrapping to 44.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MaxAgeMoNr() As System.Nullable(Of Byte)
            Get
                Return Me.MaxAgeMoNrField
            End Get
            Set(ByVal value As System.Nullable(Of Byte))
                Me.MaxAgeMoNrField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing and 0 are distinct values here. HasValue is False only for Nothing, so an
        ''' explicit minimum of 0 months stays visible.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MinAgeMoNr() As System.Nullable(Of Byte)
            Get
                Return Me.MinAgeMoNrField
            End Get
            Set(ByVal value As System.Nullable(Of Byte))
                Me.MinAgeMoNrField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifyDt() As Date
            Get
                ' Date.MinValue unless assigned; the getter does not replace it with the current
                ' time.
                Return Me.ModifyDtField
            End Get
            Set(ByVal value As Date)
                Me.ModifyDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.ModifyStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MultiplesIn() As Boolean
            Get
                Return Me.MultiplesInField
            End Get
            Set(ByVal value As Boolean)
                Me.MultiplesInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ParticipantTypeCd() As String
            Get
                Return Me.ParticipantTypeCdField
            End Get
            Set(ByVal value As String)
                Me.ParticipantTypeCdField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SpecialDietIn() As Boolean
            Get
                Return Me.SpecialDietInField
            End Get
            Set(ByVal value As Boolean)
                Me.SpecialDietInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As String)
                Me.StatusField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' A product category with a byte category number, a short subcategory number, a Guid
    ''' reference, an ID and a name. The two numbers are stored separately, and nothing checks their
    ''' combination for uniqueness.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ProductCategory", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class ProductCategory
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        ''' <summary>
        ''' Byte, range 0 to 255. Assigning 256 from an Integer raises OverflowException under VB's
        ''' checked narrowing.
        ''' </summary>
        Private CategoryNrField As Byte
        ''' <summary>
        ''' A plain Guid that is stored and returned as given; no other type in this file reads it.
        ''' </summary>
        Private FC_IDField As System.Guid
        Private IDField As System.Guid
        Private NameField As String
        ''' <summary>
        ''' Short, range -32768 to 32767. A value such as 40000 overflows on assignment from an
        ''' Integer, and negative values are accepted without complaint.
        ''' </summary>
        Private SubCategoryNrField As Short

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CategoryNr() As Byte
            Get
                Return Me.CategoryNrField
            End Get
            Set(ByVal value As Byte)
                Me.CategoryNrField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FC_ID() As System.Guid
            Get
                Return Me.FC_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.FC_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set(ByVal value As String)
                Me.NameField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SubCategoryNr() As Short
            Get
                Return Me.SubCategoryNrField
            End Get
            Set(ByVal value As Short)
                Me.SubCategoryNrField = value
            End Set
        End Property

    End Class

#End Region

#Region "Sync Groups Business Objects"
    ''' <summary>
    ''' Carries an authorization key string with two numeric identifiers and two display names. It
    ''' holds no list and no logic. Its members keep the exact casing shown, including the
    ''' lower-case clinicName, because element names on the wire are case-sensitive.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="AuthorizationKeys", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class AuthorizationKeys
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        ''' <summary>
        ''' Stored and returned exactly as given: no trimming, hashing or format check happens in
        ''' the accessors.
        ''' </summary>
        Private AuthorizationKeyField As String
        ''' <summary>
        ''' A non-nullable Integer, unlike SyncGroup.FFClinicID, which is Nullable(Of Integer) and
        ''' spelled with a capital D. The two elements therefore have different wire names and are
        ''' not interchangeable.
        ''' </summary>
        Private FFClinicIdField As Integer
        ''' <summary>
        ''' Short, matching the type of SyncGroup.FFLocalAgencyID, though here it is spelled "Id"
        ''' rather than "ID".
        ''' </summary>
        Private FFLocalAgencyIdField As Short
        Private LocalAgencyNameField As String
        ''' <summary>
        ''' Lower-case first letter kept as is. Renaming the property to ClinicName would change the
        ''' element name and stop matching payloads that use clinicName.
        ''' </summary>
        Private clinicNameField As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property AuthorizationKey() As String
            Get
                Return Me.AuthorizationKeyField
            End Get
            Set(ByVal value As String)
                Me.AuthorizationKeyField = value
            End Set
        End Property

        ''' <summary>
        ''' An omitted element yields 0 rather than an error, since the field is a plain Integer and
        ''' IsRequired is not set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FFClinicId() As Integer
            Get
                Return Me.FFClinicIdField
            End Get
            Set(ByVal value As Integer)
                Me.FFClinicIdField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FFLocalAgencyId() As Short
            Get
                Return Me.FFLocalAgencyIdField
            End Get
            Set(ByVal value As Short)
                Me.FFLocalAgencyIdField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LocalAgencyName() As String
            Get
                Return Me.LocalAgencyNameField
            End Get
            Set(ByVal value As String)
                Me.LocalAgencyNameField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored and returned unchanged. May be Nothing if the payload omitted it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property clinicName() As String
            Get
                Return Me.clinicNameField
            End Get
            Set(ByVal value As String)
                Me.clinicNameField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' A sync group holding numeric agency and clinic identifiers, a short group number, a status
    ''' and two array pairs, one of Laptop and one of SynchClinic. As in FoodRule, each pair is a
    ''' current list and a deleted list that the accessors only store and return.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="SyncGroup", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class SyncGroup
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        ''' <summary>
        ''' Nullable(Of Integer), so a group without a clinic number reads Nothing rather than 0.
        ''' Check HasValue before reading .Value.
        ''' </summary>
        Private FFClinicIDField As System.Nullable(Of Integer)
        Private FFLocalAgencyIDField As Short
        ''' <summary>
        ''' Short group number, separate from the Guid ID. No accessor keeps the two consistent or
        ''' unique.
        ''' </summary>
        Private GroupIDField As Short
        Private IDField As System.Guid
        Private InsertDtField As Date
        ''' <summary>
        ''' Laptop arrays default to Nothing. Each element carries its own SG_ID, which nothing here
        ''' compares with this group's ID.
        ''' </summary>
        Private LaptopDeletedListField As Laptop()
        Private LaptopListField As Laptop()
        Private StatusField As String
        ''' <summary>
        ''' SynchClinic elements serialize under that type's own data contract. The pair follows the
        ''' same null-versus-empty behavior as the other array pairs.
        ''' </summary>
        Private SynchClinicDeletedListField As SynchClinic()
        Private SynchClinicListField As SynchClinic()

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FFClinicID() As System.Nullable(Of Integer)
            Get
                Return Me.FFClinicIDField
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                Me.FFClinicIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FFLocalAgencyID() As Short
            Get
                Return Me.FFLocalAgencyIDField
            End Get
            Set(ByVal value As Short)
                Me.FFLocalAgencyIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property GroupID() As Short
            Get
                Return Me.GroupIDField
            End Get
            Set(ByVal value As Short)
                Me.GroupIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(ByVal value As Date)
                Me.InsertDtField = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored reference, so callers that add to or reorder this array must assign a
        ''' new array back through the setter. Arrays cannot grow in place.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LaptopDeletedList() As Laptop()
            Get
                Return Me.LaptopDeletedListField
            End Get
            Set(ByVal value As Laptop())
                Me.LaptopDeletedListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LaptopList() As Laptop()
            Get
                Return Me.LaptopListField
            End Get
            Set(ByVal value As Laptop())
                Me.LaptopListField = value
            End Set
        End Property

        ''' <summary>
        ''' A free-form string, as in the other classes; it does not affect the lists.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As String)
                Me.StatusField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SynchClinicDeletedList() As SynchClinic()
            Get
                Return Me.SynchClinicDeletedListField
            End Get
            Set(ByVal value As SynchClinic())
                Me.SynchClinicDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' Same reference semantics as LaptopList: the getter hands out the live array and the
        ''' setter replaces it without copying.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SynchClinicList() As SynchClinic()
            Get
                Return Me.SynchClinicListField
            End Get
            Set(ByVal value As SynchClinic())
                Me.SynchClinicListField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' A laptop record with account names and passwords, a database instance name, a schedule
    ''' offset, a status and a pair of LaptopInitialization arrays. Every value, including the
    ''' password strings, is serialized as an ordinary string data member with no transformation in
    ''' the accessors.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="Laptop", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class Laptop
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        ''' <summary>
        ''' Active is an Integer, not a Boolean, so any value from Integer.MinValue to
        ''' Integer.MaxValue is stored. No accessor limits it to 0 and 1.
        ''' </summary>
        Private ActiveField As Integer
        Private IDField As System.Guid
        Private InsertDtField As Date
        Private InsertStfpIDField As System.Guid
        ''' <summary>
        ''' The LaptopInitialization arrays pair up like the other current and deleted lists, and
        ''' default to Nothing.
        ''' </summary>
        Private LaptopInitializationDeletedListField As LaptopInitialization()
        Private LaptopInitializationListField As LaptopInitialization()
        ''' <summary>
        ''' LocalAccntID is a String here, not a Guid like the other ID members, so it is stored
        ''' without any format check.
        ''' </summary>
        Private LocalAccntIDField As String
        Private LocalAccntNmField As String
        ''' <summary>
        ''' LocalAccntPW and SAAccntPW are held as plain strings, and the getters return exactly
        ''' what was set.
        ''' </summary>
        Private LocalAccntPWField As String
        Private MSDEInstanceNmField As String
        Private SAAccntPWField As String
        ''' <summary>
        ''' Not checked against the ID of any SyncGroup whose LaptopList holds this laptop.
        ''' Guid.Empty until assigned.
        ''' </summary>
        Private SG_IDField As System.Guid
        ''' <summary>
        ''' Short, range -32768 to 32767, with no sign or range check. What unit the offset is in is
        ''' not fixed by anything in this class.
        ''' </summary>
        Private ScheduleOffsetField As Short
        Private StatusField As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Active() As Integer
            Get
                Return Me.ActiveField
            End Get
            Set(ByVal value As Integer)
                Me.ActiveField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(ByVal value As Date)
                Me.InsertDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.InsertStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LaptopInitializationDeletedList() As LaptopInitialization()
            Get
                Return Me.LaptopInitializationDeletedListField
            End Get
            Set(ByVal value As LaptopInitialization())
                Me.LaptopInitializationDeletedListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LaptopInitializationList() As LaptopInitialization()
            Get
                Return Me.LaptopInitializationListField
            End Get
            Set(ByVal value As LaptopInitialization())
                Me.LaptopInitializationListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LocalAccntID() As String
            Get
                Return Me.LocalAccntIDField
            End Get
            Set(ByVal value As String)
                Me.LocalAccntIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LocalAccntNm() As String
            Get
                Return Me.LocalAccntNmField
            End Get
            Set(ByVal value As String)
                Me.LocalAccntNmField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LocalAccntPW() As String
            Get
                Return Me.LocalAccntPWField
            End Get
            Set(ByVal value As String)
                Me.LocalAccntPWField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MSDEInstanceNm() As String
            Get
                Return Me.MSDEInstanceNmField
            End Get
            Set(ByVal value As String)
                Me.MSDEInstanceNmField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SAAccntPW() As String
            Get
                Return Me.SAAccntPWField
            End Get
            Set(ByVal value As String)
                Me.SAAccntPWField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SG_ID() As System.Guid
            Get
                Return Me.SG_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.SG_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning an Integer above 32767, for example 40000, throws OverflowException under VB's
        ''' checked narrowing conversion.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ScheduleOffset() As Short
            Get
                Return Me.ScheduleOffsetField
            End Get
            Set(ByVal value As Short)
                Me.ScheduleOffsetField = value
            End Set
        End Property

        ''' <summary>
        ''' Status is stored as given and has no effect on Active or on the initialization lists.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As String)
                Me.StatusField = value
            End Set
        End Property

    End Class

#End Region

End Namespace
