' Carries a diffgram byte payload as a data contract, with its dataset name and version, the
' laptop machine name, optional grouping and LS_ID keys, and insert, update and processed
' timestamps. It has the members of LaptopDiffgram except Description, FFClinicID and
' FFLocalAgencyID, under a separate contract name. Values must therefore be copied member by
' member to move between the two types.
Imports System.Runtime.Serialization
Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' The peer matches on the SALaptopDiffgram contract name, so changing it or the namespace
    ''' breaks the exchange even if the members stay the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="SALaptopDiffgram", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     DebuggerStepThrough()> _
Public Class SALaptopDiffgram
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    Private DatasetNmField As String
    Private DatasetVersionField As String
    ''' <summary>
    ''' Serialized as base64, at four characters per three bytes, and the getter hands back the
    ''' stored array rather than a copy.
    ''' </summary>
    Private DiffgramField() As Byte
    ''' <summary>
    ''' Nothing here is sent as a nil element and stays distinct from 0.
    ''' </summary>
    Private FFIDGroupingField As Nullable(Of Integer)
    Private IDField As Guid
    Private InsertDtField As Date
    Private LS_IDField As Nullable(Of Guid)
    Private LaptopMachNmField As String
    ''' <summary>
    ''' Only ProcessedDt can be Nothing, while InsertDt and UpdateDt read Date.MinValue until set,
    ''' and nothing checks that processing follows insertion.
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
    Public Property Diffgram() As Byte()
        Get
            Return Me.DiffgramField
        End Get
        Set(ByVal value() As Byte)
            Me.DiffgramField = value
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
