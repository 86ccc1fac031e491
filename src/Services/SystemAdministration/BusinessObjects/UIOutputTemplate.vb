' Carries one output template: its Body text, a name, a CSListingCd code, a byte UIOutputKey, an
' optional display order, edit and root flags, and insert and modify audit fields. Body is held as
' one string that the class never parses or checks. Each property stores and returns its value
' unchanged, and the class enforces no rule about keys, order or editing.
Option Strict Off
Option Explicit On

Imports System
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' Properties are serialized in alphabetical order by default, which puts Body first and
    ''' UIOutputKey last, after any base type members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UIOutputTemplate", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Serv"& _ 
        "ices.SystemAdministration.BusinessObjects")>  _
    Public Class UIOutputTemplate
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' Body is written whole into each serialized message, with characters such as &lt; and
        ''' &amp; escaped in the XML.
        ''' </summary>
        Private BodyField As String
        
        Private CSListingCdField As String
        
        Private CanEditInField As Boolean
        
        ''' <summary>
        ''' Nullable here, unlike the Byte DisplaySeqNr in SecurityUnit, so a template may have no
        ''' display position. Nothing is written as nil rather than 0.
        ''' </summary>
        Private DisplaySeqNrField As System.Nullable(Of Byte)
        
        Private IDField As System.Guid
        
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        ''' <summary>
        ''' Not nullable, so a template that was never modified still reports the Date default here.
        ''' </summary>
        Private ModifyDtField As Date
        
        Private ModifyStfpIDField As System.Guid
        
        Private NameField As String
        
        ''' <summary>
        ''' A plain Boolean, so False and never-set cannot be told apart after a round trip.
        ''' </summary>
        Private RootReportInField As Boolean
        
        ''' <summary>
        ''' A Byte, so only 256 keys from 0 to 255 fit. Assigning 256 through an Integer compiles
        ''' under Option Strict Off but throws an OverflowException.
        ''' </summary>
        Private UIOutputKeyField As Byte
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Body() As String
            Get
                Return Me.BodyField
            End Get
            Set
                Me.BodyField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CSListingCd() As String
            Get
                Return Me.CSListingCdField
            End Get
            Set
                Me.CSListingCdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored like any other flag. The setters in this class do not consult CanEditIn before
        ''' changing Body or Name.
        ''' </summary>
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
        Public Property DisplaySeqNr() As System.Nullable(Of Byte)
            Get
                Return Me.DisplaySeqNrField
            End Get
            Set
                Me.DisplaySeqNrField = value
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
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set
                Me.ModifyDtField = value
            End Set
        End Property
        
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
        Public Property RootReportIn() As Boolean
            Get
                Return Me.RootReportInField
            End Get
            Set
                Me.RootReportInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UIOutputKey() As Byte
            Get
                Return Me.UIOutputKeyField
            End Get
            Set
                Me.UIOutputKeyField = value
            End Set
        End Property
    End Class
End Namespace
