' Describes one stored diffgram byte payload tied to a laptop machine name and a dataset name and
' version, as a data contract. It also carries insert, update and processed timestamps and
' optional clinic, grouping, local agency and LS_ID keys. The properties are bare get/set wrappers
' over private fields, so nothing is computed, checked or kept consistent between members. The
' Imports lets the attributes use the short DataContract and DataMember forms.
Imports System.Runtime.Serialization
Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' The contract name and namespace identify this type on the wire. It shares most members with
    ''' SALaptopDiffgram but is a different contract, so a message for one will not deserialize as
    ''' the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="LaptopDiffgram", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     DebuggerStepThrough()> _
Public Class LaptopDiffgram
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    Private DatasetNmField As String
    Private DatasetVersionField As String
    Private DescriptionField As String
    ''' <summary>
    ''' The payload is held as a byte array and serialized as base64 text, which grows it by a
    ''' third: 300 bytes become 400 characters.
    ''' </summary>
    Private DiffgramField() As Byte
    ''' <summary>
    ''' The Nullable members serialize Nothing as a nil element, so a missing clinic, grouping or
    ''' agency stays distinct from 0. FFLocalAgencyID is a Short, so wire values outside -32768 to
    ''' 32767 fail to deserialize.
    ''' </summary>
    Private FFClinicIDField As Nullable(Of Integer)
    Private FFIDGroupingField As Nullable(Of Integer)
    Private FFLocalAgencyIDField As Nullable(Of Short)
    Private IDField As Guid
    Private InsertDtField As Date
    Private LS_IDField As Nullable(Of Guid)
    Private LaptopMachNmField As String
    ''' <summary>
    ''' ProcessedDt is nullable, while InsertDt and UpdateDt are not, and those two read as
    ''' Date.MinValue until assigned.
    ''' </summary>
    Private ProcessedDtField As Nullable(Of Date)
    Private UpdateDtField As Date

    <DataMember()> _
    Public Property DatasetNm() As String
        Get
            Return Me.DatasetNmField
        End Get
        Set(ByVal value As String)
            Me.DatasetNmField = value
        End Set
    End Property

    <DataMember()> _
    Public Property DatasetVersion() As String
        Get
            Return Me.DatasetVersionField
        End Get
        Set(ByVal value As String)
            Me.DatasetVersionField = value
        End Set
    End Property

    <DataMember()> _
    Public Property Description() As String
        Get
            Return Me.DescriptionField
        End Get
        Set(ByVal value As String)
            Me.DescriptionField = value
        End Set
    End Property

    ''' <summary>
    ''' Returns and stores the array reference itself, so edits made through either side are shared.
    ''' </summary>
    <DataMember()> _
    Public Property Diffgram() As Byte()
        Get
            Return Me.DiffgramField
        End Get
        Set(ByVal value() As Byte)
            Me.DiffgramField = value
        End Set
    End Property

    <DataMember()> _
    Public Property FFClinicID() As Nullable(Of Integer)
        Get
            Return Me.FFClinicIDField
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.FFClinicIDField = value
        End Set
    End Property

    <DataMember()> _
    Public Property FFIDGrouping() As Nullable(Of Integer)
        Get
            Return Me.FFIDGroupingField
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.FFIDGroupingField = value
        End Set
    End Property

    <DataMember()> _
    Public Property FFLocalAgencyID() As Nullable(Of Short)
        Get
            Return Me.FFLocalAgencyIDField
        End Get
        Set(ByVal value As Nullable(Of Short))
            Me.FFLocalAgencyIDField = value
        End Set
    End Property

    <DataMember()> _
    Public Property ID() As Guid
        Get
            Return Me.IDField
        End Get
        Set(ByVal value As Guid)
            Me.IDField = value
        End Set
    End Property

    <DataMember()> _
    Public Property InsertDt() As Date
        Get
            Return Me.InsertDtField
        End Get
        Set(ByVal value As Date)
            Me.InsertDtField = value
        End Set
    End Property

    <DataMember()> _
    Public Property LS_ID() As Nullable(Of Guid)
        Get
            Return Me.LS_IDField
        End Get
        Set(ByVal value As Nullable(Of Guid))
            Me.LS_IDField = value
        End Set
    End Property

    <DataMember()> _
    Public Property LaptopMachNm() As String
        Get
            Return Me.LaptopMachNmField
        End Get
        Set(ByVal value As String)
            Me.LaptopMachNmField = value
        End Set
    End Property

    <DataMember()> _
    Public Property ProcessedDt() As Nullable(Of Date)
        Get
            Return Me.ProcessedDtField
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me.ProcessedDtField = value
        End Set
    End Property

    <DataMember()> _
    Public Property UpdateDt() As Date
        Get
            Return Me.UpdateDtField
        End Get
        Set(ByVal value As Date)
            Me.UpdateDtField = value
        End Set
    End Property

End Class
End Namespace
