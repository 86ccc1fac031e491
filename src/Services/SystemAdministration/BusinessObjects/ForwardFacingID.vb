' Holds the state of one named numeric ID range as a data contract. The state is the last ID used,
' the current and next limits, the next start point and two reserve counts. The properties only
' store and return their fields, and no arithmetic here relates LastID to CurrentLimit or
' NextStartPoint. Any rule that LastID stays within a limit is therefore not enforced by this
' type. Three of the numbers are Nullable and can be Nothing, which serializes as nil.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services

Namespace Services.SystemAdministration.BusinessObjects

    <DataContract(Name:="ForwardFacingID", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DebuggerStepThrough()> _
    Partial Public Class ForwardFacingID
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' Byte limits the count to 0 through 255; a checked conversion of 256 or of a negative
        ''' Integer throws OverflowException.
        ''' </summary>
        Private CacheReserveNrField As Byte

        ''' <summary>
        ''' Nothing means no current limit is stored, and the serializer sends nil rather than zero.
        ''' </summary>
        Private CurrentLimitField As Nullable(Of Integer)

        Private IDField As Guid

        Private InsertDtField As Date

        Private InsertStfpIDField As Guid

        ''' <summary>
        ''' Short spans -32768 to 32767, so it can hold a larger count than CacheReserveNr but also
        ''' a negative one, which nothing here rejects.
        ''' </summary>
        Private LaptopReserveNrField As Short

        ''' <summary>
        ''' LastID is a non-nullable Integer, so a new instance reads 0 until it is assigned.
        ''' </summary>
        Private LastIDField As Integer

        Private NameField As String

        ''' <summary>
        ''' NextLimit and NextStartPoint are independent Nullable values; either can hold a number
        ''' while the other is Nothing.
        ''' </summary>
        Private NextLimitField As Nullable(Of Integer)

        Private NextStartPointField As Nullable(Of Integer)

        <DataMember()> _
        Public Property CacheReserveNr() As Byte
            Get
                Return Me.CacheReserveNrField
            End Get
            Set(ByVal value As Byte)
                Me.CacheReserveNrField = value
            End Set
        End Property

        <DataMember()> _
        Public Property CurrentLimit() As Nullable(Of Integer)
            Get
                Return Me.CurrentLimitField
            End Get
            Set(ByVal value As Nullable(Of Integer))
                Me.CurrentLimitField = value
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
        Public Property InsertStfpID() As Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set(ByVal value As Guid)
                Me.InsertStfpIDField = value
            End Set
        End Property

        <DataMember()> _
        Public Property LaptopReserveNr() As Short
            Get
                Return Me.LaptopReserveNrField
            End Get
            Set(ByVal value As Short)
                Me.LaptopReserveNrField = value
            End Set
        End Property

        <DataMember()> _
        Public Property LastID() As Integer
            Get
                Return Me.LastIDField
            End Get
            Set(ByVal value As Integer)
                Me.LastIDField = value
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
        Public Property NextLimit() As Nullable(Of Integer)
            Get
                Return Me.NextLimitField
            End Get
            Set(ByVal value As Nullable(Of Integer))
                Me.NextLimitField = value
            End Set
        End Property

        <DataMember()> _
        Public Property NextStartPoint() As Nullable(Of Integer)
            Get
                Return Me.NextStartPointField
            End Get
            Set(ByVal value As Nullable(Of Integer))
                Me.NextStartPointField = value
            End Set
        End Property
    End Class


End Namespace
