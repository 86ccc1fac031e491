' Data contract for one BFPCDetail row: a BFPeerCounselor_ID, insert and modify audit values, and
' two three-way date groups for effective and deactivation times. All six date members in those
' groups are nullable, so a row can be sent with either or both groups unset. Properties are plain
' accessors over private fields, and no ordering between the effective and deactivation values is
' checked. BFPC carries arrays of this type.
Option Infer On
Option Strict On
Option Explicit On

Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' The explicit contract Name and Namespace keep the serialized identity stable.
    ''' DebuggerStepThrough makes stepping skip these accessors.
    ''' </summary>
    <DataContractAttribute(Name:="BFPCDetail", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
        Public Class BFPCDetail
        Inherits WICBusinessObject

        ''' <summary>
        ''' Non-nullable, so it is serialized even when never assigned; the unset value is the Guid
        ''' type's default rather than an absent element.
        ''' </summary>
        Private BFPeerCounselor_IDField As Guid
        ''' <summary>
        ''' A Nullable with no value is written as a nil element and read back as Nothing. The
        ''' AsSaved and Date variants are stored independently, and setting one does not update the
        ''' others.
        ''' </summary>
        Private DeactivationDtField As Nullable(Of DateTimeOffset)
        Private DeactivationDtAsSavedField As Nullable(Of DateTimeOffset)
        Private DeactivationDtDateField As Nullable(Of Date)
        ''' <summary>
        ''' Same nullable three-way pattern as the deactivation group. The Date variant holds no
        ''' offset, while the two DateTimeOffset variants keep theirs.
        ''' </summary>
        Private EffectiveDtField As Nullable(Of DateTimeOffset)
        Private EffectiveDtAsSavedField As Nullable(Of DateTimeOffset)
        Private EffectiveDtDateField As Nullable(Of Date)
        Private IDField As Guid
        ''' <summary>
        ''' Audit dates here are non-nullable, unlike the effective and deactivation values; an
        ''' unset one carries Date.MinValue.
        ''' </summary>
        Private InsertDtField As Date
        Private InsertStfpIDField As Guid
        Private ModifyDtField As Date
        Private ModifyStfpIDField As Guid

        ''' <summary>
        ''' DataContractSerializer does not call this constructor, so fields added with initializers
        ''' would keep type defaults after deserialization.
        ''' </summary>
        Public Sub New()
        End Sub

        <DataMemberAttribute()> _
        Public Property BFPeerCounselor_ID() As Guid
            Get
                Return Me.BFPeerCounselor_IDField
            End Get
            Set(ByVal value As Guid)
                Me.BFPeerCounselor_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' Reading .Value on these properties when no value is set throws
        ''' InvalidOperationException. HasValue or GetValueOrDefault avoid that.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property DeactivationDt() As Nullable(Of DateTimeOffset)
            Get
                Return Me.DeactivationDtField
            End Get
            Set(ByVal value As Nullable(Of DateTimeOffset))
                Me.DeactivationDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property DeactivationDtAsSaved() As Nullable(Of DateTimeOffset)
            Get
                Return Me.DeactivationDtAsSavedField
            End Get
            Set(ByVal value As Nullable(Of DateTimeOffset))
                Me.DeactivationDtAsSavedField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property DeactivationDtDate() As Nullable(Of Date)
            Get
                Return Me.DeactivationDtDateField
            End Get
            Set(ByVal value As Nullable(Of Date))
                Me.DeactivationDtDateField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property EffectiveDt() As Nullable(Of DateTimeOffset)
            Get
                Return Me.EffectiveDtField
            End Get
            Set(ByVal value As Nullable(Of DateTimeOffset))
                Me.EffectiveDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property EffectiveDtAsSaved() As Nullable(Of DateTimeOffset)
            Get
                Return Me.EffectiveDtAsSavedField
            End Get
            Set(ByVal value As Nullable(Of DateTimeOffset))
                Me.EffectiveDtAsSavedField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property EffectiveDtDate() As Nullable(Of Date)
            Get
                Return Me.EffectiveDtDateField
            End Get
            Set(ByVal value As Nullable(Of Date))
                ' The setter accepts Nothing, which clears any earlier value.
                Me.EffectiveDtDateField = value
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

    End Class
End Namespace
