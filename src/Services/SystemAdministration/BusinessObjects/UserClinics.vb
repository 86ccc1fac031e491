' Links one staff person, by StfP_ID, to one clinic. It stores clinic and agency numbers, an LA_ID
' Guid, a name and a status period. The status start and the status end each appear as an offset
' value, an AsSaved offset value and a date-only value, and all of these are stored separately.
' Setting one member of a trio never changes the others. The start is required by its type, while
' the three end values are Nullable, so a status may run with no end.
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects

    <DataContract(Name:="UserClinics", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Partial Public Class UserClinics
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' The clinic number is an Integer here and FFLocalAgencyID is a Short, so an agency number
        ''' outside -32768 to 32767 cannot be stored.
        ''' </summary>
        Private FFClinicIDField As Integer

        Private FFLocalAgencyIDField As Short

        Private IDField As System.Guid

        ''' <summary>
        ''' LA_ID is a Guid separate from FFLocalAgencyID, and nothing checks that they refer to the
        ''' same record.
        ''' </summary>
        Private LA_IDField As System.Guid

        Private NameField As String

        Private StatusEffectiveDtField As DateTimeOffset

        ''' <summary>
        ''' This AsSaved copy of the effective date is independent of StatusEffectiveDt and keeps
        ''' whatever was last assigned, even after StatusEffectiveDt changes.
        ''' </summary>
        Private StatusEffectiveDtAsSavedField As DateTimeOffset

        ''' <summary>
        ''' The date-only form drops the offset, so it cannot rebuild StatusEffectiveDt; it must be
        ''' set on its own.
        ''' </summary>
        Private StatusEffectiveDtDateField As Date

        ''' <summary>
        ''' Nothing means the status has no end date and is serialized as nil.
        ''' </summary>
        Private StatusEndDtField As Nullable(Of DateTimeOffset)

        Private StatusEndDtAsSavedField As Nullable(Of DateTimeOffset)

        ''' <summary>
        ''' StatusEndDtDate can be Nothing while StatusEndDt holds a value, or the reverse, since
        ''' nothing keeps the three end members aligned.
        ''' </summary>
        Private StatusEndDtDateField As Nullable(Of Date)

        ''' <summary>
        ''' StfP_ID is a non-nullable Guid, so an unset value serializes as the type's default
        ''' rather than being left out.
        ''' </summary>
        Private StfP_IDField As System.Guid

        <DataMember()> _
        Public Property FFClinicID() As Integer
            Get
                Return Me.FFClinicIDField
            End Get
            Set(ByVal value As Integer)
                Me.FFClinicIDField = value
            End Set
        End Property

        <DataMember()> _
        Public Property FFLocalAgencyID() As Short
            Get
                Return Me.FFLocalAgencyIDField
            End Get
            Set(ByVal value As Short)
                Me.FFLocalAgencyIDField = value
            End Set
        End Property

        <DataMember()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        <DataMember()> _
        Public Property LA_ID() As System.Guid
            Get
                Return Me.LA_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.LA_IDField = value
            End Set
        End Property

        <DataMember()> _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set(ByVal value As String)
                Me.NameField = value
            End Set
        End Property

        <DataMember()> _
        Public Property StatusEffectiveDt() As DateTimeOffset
            Get
                Return Me.StatusEffectiveDtField
            End Get
            Set(ByVal value As DateTimeOffset)
                Me.StatusEffectiveDtField = value
            End Set
        End Property

        <DataMember()> _
        Public Property StatusEffectiveDtAsSaved() As DateTimeOffset
            Get
                Return Me.StatusEffectiveDtAsSavedField
            End Get
            Set(ByVal value As DateTimeOffset)
                Me.StatusEffectiveDtAsSavedField = value
            End Set
        End Property

        <DataMember()> _
        Public Property StatusEffectiveDtDate() As Date
            Get
                Return Me.StatusEffectiveDtDateField
            End Get
            Set(ByVal value As Date)
                Me.StatusEffectiveDtDateField = value
            End Set
        End Property

        <DataMember()> _
        Public Property StatusEndDt() As Nullable(Of DateTimeOffset)
            Get
                Return Me.StatusEndDtField
            End Get
            Set(ByVal value As Nullable(Of DateTimeOffset))
                Me.StatusEndDtField = value
            End Set
        End Property

        <DataMember()> _
        Public Property StatusEndDtAsSaved() As Nullable(Of DateTimeOffset)
            Get
                Return Me.StatusEndDtAsSavedField
            End Get
            Set(ByVal value As Nullable(Of DateTimeOffset))
                Me.StatusEndDtAsSavedField = value
            End Set
        End Property

        <DataMember()> _
        Public Property StatusEndDtDate() As Nullable(Of Date)
            Get
                Return Me.StatusEndDtDateField
            End Get
            Set(ByVal value As Nullable(Of Date))
                Me.StatusEndDtDateField = value
            End Set
        End Property

        <DataMember()> _
        Public Property StfP_ID() As System.Guid
            Get
                Return Me.StfP_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.StfP_IDField = value
            End Set
        End Property
    End Class


End Namespace
