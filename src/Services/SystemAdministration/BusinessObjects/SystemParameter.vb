' Carries one named system parameter with a type code, a description, an edit flag, and insert and
' modify audit fields. The value itself has several slots: a string CharacterValue, nullable
' DecimalValue and IntegerValue, and a nullable PairMin and PairMax range. The class does not tie
' ParameterTypeCd to any slot, so any combination of slots may be filled at once, and choosing
' which one to read is left to the caller.
Option Strict Off
Option Explicit On

Imports System
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' Setters run when the serializer reads incoming XML. A member absent from that XML leaves its
    ''' field at the type default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SystemParameter", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Serv"& _ 
        "ices.SystemAdministration.BusinessObjects")>  _
    Public Class SystemParameter
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' CanEditIn is only stored here. The setters throughout the class accept changes whether
        ''' it is True or False.
        ''' </summary>
        Private CanEditInField As Boolean
        
        ''' <summary>
        ''' Unlike the numeric slots, this one is a reference type, so it may be Nothing or an empty
        ''' string, and the two stay different on the wire.
        ''' </summary>
        Private CharacterValueField As String
        
        ''' <summary>
        ''' Nullable, so an absent value stays Nothing instead of becoming 0. A parameter with
        ''' IntegerValue Nothing and one with IntegerValue 0 remain distinct after a round trip.
        ''' </summary>
        Private DecimalValueField As System.Nullable(Of Decimal)
        
        Private DescriptionField As String
        
        Private IDField As System.Guid
        
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        Private IntegerValueField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' ModifyDt and InsertDt are plain Date values. An unset ModifyDt reports the Date default
        ''' rather than Nothing, so it cannot on its own show that no modification happened.
        ''' </summary>
        Private ModifyDtField As Date
        
        Private ModifyStfpIDField As System.Guid
        
        Private NameField As String
        
        ''' <summary>
        ''' PairMax and PairMin are set independently with no ordering check, so PairMin 10 with
        ''' PairMax 5 is stored as given.
        ''' </summary>
        Private PairMaxField As System.Nullable(Of Decimal)
        
        Private PairMinField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' ParameterTypeCd is a free string, and this class enforces no list of allowed codes.
        ''' </summary>
        Private ParameterTypeCdField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CanEditIn() As Boolean
            Get
                Return Me.CanEditInField
            End Get
            Set
                Me.CanEditInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CharacterValue() As String
            Get
                Return Me.CharacterValueField
            End Get
            Set
                Me.CharacterValueField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DecimalValue() As System.Nullable(Of Decimal)
            Get
                Return Me.DecimalValueField
            End Get
            Set
                Me.DecimalValueField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                Me.DescriptionField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IntegerValue() As System.Nullable(Of Integer)
            Get
                Return Me.IntegerValueField
            End Get
            Set
                Me.IntegerValueField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set
                Me.ModifyDtField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ModifyStfpID and InsertStfpID are plain Guids, stored without any check against each
        ''' other or against the dates.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set
                Me.ModifyStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                Me.NameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PairMax() As System.Nullable(Of Decimal)
            Get
                Return Me.PairMaxField
            End Get
            Set
                Me.PairMaxField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PairMin() As System.Nullable(Of Decimal)
            Get
                Return Me.PairMinField
            End Get
            Set
                Me.PairMinField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ParameterTypeCd() As String
            Get
                Return Me.ParameterTypeCdField
            End Get
            Set
                Me.ParameterTypeCdField = value
            End Set
        End Property
    End Class
End Namespace
