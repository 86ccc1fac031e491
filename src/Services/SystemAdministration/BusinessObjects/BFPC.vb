' Data contract for a BFPC record: phone, address, language and education code strings, a Stfp_ID,
' insert and modify audit values, and a three-way recorded timestamp. It also carries an array of
' BFPCDetail rows and a second array named for deleted rows. StaffPerson holds arrays of this
' type, so a serialized StaffPerson nests BFPC, which in turn nests BFPCDetail. Every property is
' a plain get and set over its own field, with no validation, defaulting or cross-field logic, so
' keeping related values consistent is up to whoever fills the object.
Option Infer On
Option Strict On
Option Explicit On

Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these property bodies, so stepping into a
    ''' getter or setter lands back in the caller. The contract Name and Namespace fix the
    ''' serialized identity regardless of the VB class name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     DataContractAttribute(Name:="BFPC", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
        Public Class BFPC
        Inherits WICBusinessObject

        ''' <summary>
        ''' Data members are written in ordinal, case-sensitive name order, which the field order
        ''' here follows. For example, BFPCDetailDeletedList sorts before BreastFeedingEdCd because
        ''' 'F' (0x46) comes before 'r' (0x72), and it sorts before BFPCDetailList because 'D'
        ''' precedes 'L'.
        ''' </summary>
        Private AlternateAreaCodeField As String
        Private AlternatePhoneNrField As String
        Private AlternatePhoneTypeCdField As String
        ''' <summary>
        ''' The setters store the array reference they are given, not a copy. Later changes to that
        ''' array's elements by the caller are therefore visible through these properties.
        ''' </summary>
        Private BFPCDetailDeletedListField() As BFPCDetail
        Private BFPCDetailListField() As BFPCDetail
        ''' <summary>
        ''' Code values are held as raw strings; no lookup or allowed-value check happens in this
        ''' class.
        ''' </summary>
        Private BreastFeedingEdCdField As String
        Private CityField As String
        Private EducationLevelCdField As String
        Private IDField As Guid
        ''' <summary>
        ''' InsertDt and ModifyDt are non-nullable Date values. When unset they hold Date.MinValue
        ''' and are still serialized rather than omitted.
        ''' </summary>
        Private InsertDtField As Date
        Private InsertStfpIDField As Guid
        Private LanguageCdField As String
        Private ModifyDtField As Date
        Private ModifyStfpIDField As Guid
        Private NotesField As String
        Private PrimaryAreaCodeField As String
        Private PrimaryPhoneNrField As String
        Private PrimaryPhoneTypeCdField As String
        ''' <summary>
        ''' RecordedDt, RecordedDtAsSaved and RecordedDtDate are three separate fields, and setting
        ''' one leaves the other two untouched. The two DateTimeOffset members keep their UTC offset
        ''' through serialization, while the Date member carries no offset.
        ''' </summary>
        Private RecordedDtField As DateTimeOffset
        Private RecordedDtAsSavedField As DateTimeOffset
        Private RecordedDtDateField As Date
        ''' <summary>
        ''' The element name is exactly "Stfp_ID". ClinicStaff spells its property "StfP_ID", and
        ''' because element names compare case-sensitively, these are distinct names on the wire.
        ''' </summary>
        Private Stfp_IDField As Guid
        ''' <summary>
        ''' Held as a string, so a value such as "01234" keeps its leading zero, which a numeric
        ''' type would drop. No length or format check is applied.
        ''' </summary>
        Private ZipCodeField As String

        Public Sub New()
        End Sub

        <DataMemberAttribute()> _
        Public Property AlternateAreaCode() As String
            Get
                Return Me.AlternateAreaCodeField
            End Get
            Set(ByVal value As String)
                Me.AlternateAreaCodeField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property AlternatePhoneNr() As String
            Get
                Return Me.AlternatePhoneNrField
            End Get
            Set(ByVal value As String)
                Me.AlternatePhoneNrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property AlternatePhoneTypeCd() As String
            Get
                Return Me.AlternatePhoneTypeCdField
            End Get
            Set(ByVal value As String)
                Me.AlternatePhoneTypeCdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property BFPCDetailDeletedList() As BFPCDetail()
            Get
                Return Me.BFPCDetailDeletedListField
            End Get
            Set(ByVal value As BFPCDetail())
                Me.BFPCDetailDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' A missing array deserializes as Nothing, not as an empty array, so readers should test
        ''' for Nothing before looping.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property BFPCDetailList() As BFPCDetail()
            Get
                Return Me.BFPCDetailListField
            End Get
            Set(ByVal value As BFPCDetail())
                Me.BFPCDetailListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property BreastFeedingEdCd() As String
            Get
                Return Me.BreastFeedingEdCdField
            End Get
            Set(ByVal value As String)
                Me.BreastFeedingEdCdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property City() As String
            Get
                Return Me.CityField
            End Get
            Set(ByVal value As String)
                Me.CityField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property EducationLevelCd() As String
            Get
                Return Me.EducationLevelCdField
            End Get
            Set(ByVal value As String)
                Me.EducationLevelCdField = value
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
        Public Property LanguageCd() As String
            Get
                Return Me.LanguageCdField
            End Get
            Set(ByVal value As String)
                Me.LanguageCdField = value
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
        ''' Notes has no length limit in this class; any limit would come from wherever the value is
        ''' stored.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property Notes() As String
            Get
                Return Me.NotesField
            End Get
            Set(ByVal value As String)
                Me.NotesField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property PrimaryAreaCode() As String
            Get
                Return Me.PrimaryAreaCodeField
            End Get
            Set(ByVal value As String)
                Me.PrimaryAreaCodeField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property PrimaryPhoneNr() As String
            Get
                Return Me.PrimaryPhoneNrField
            End Get
            Set(ByVal value As String)
                Me.PrimaryPhoneNrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property PrimaryPhoneTypeCd() As String
            Get
                Return Me.PrimaryPhoneTypeCdField
            End Get
            Set(ByVal value As String)
                Me.PrimaryPhoneTypeCdField = value
            End Set
        End Property

        ''' <summary>
        ''' Being non-nullable, an unset RecordedDt is still written as the default DateTimeOffset
        ''' value rather than as an absent element.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property RecordedDt() As DateTimeOffset
            Get
                Return Me.RecordedDtField
            End Get
            Set(ByVal value As DateTimeOffset)
                Me.RecordedDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property RecordedDtAsSaved() As DateTimeOffset
            Get
                Return Me.RecordedDtAsSavedField
            End Get
            Set(ByVal value As DateTimeOffset)
                Me.RecordedDtAsSavedField = value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns only the stored Date; it does not derive anything from RecordedDt.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property RecordedDtDate() As Date
            Get
                Return Me.RecordedDtDateField
            End Get
            Set(ByVal value As Date)
                Me.RecordedDtDateField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Stfp_ID() As Guid
            Get
                Return Me.Stfp_IDField
            End Get
            Set(ByVal value As Guid)
                Me.Stfp_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ZipCode() As String
            Get
                Return Me.ZipCodeField
            End Get
            Set(ByVal value As String)
                Me.ZipCodeField = value
            End Set
        End Property

    End Class
End Namespace
