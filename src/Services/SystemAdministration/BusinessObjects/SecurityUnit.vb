' Carries one security unit record across the service boundary: a name, a business service code, a
' parameter name and value pair, a display sequence number, insert audit fields and six flags.
' Three flags (ClinicIn, LAIn and StateIn) are nullable, so each can be True, False or unset.
' DisconnectedIn, TaskIn and TodayIn can only be True or False. Every value is stored and returned
' unchanged, and the class applies no checks of its own.
Option Strict Off
Option Explicit On

Imports System
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' Setters run when the serializer reads incoming XML, so any logic added to a setter also runs
    ''' during deserialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SecurityUnit", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Serv"& _ 
        "ices.SystemAdministration.BusinessObjects")>  _
    Public Class SecurityUnit
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        Private BusinessServiceCdField As String
        
        ''' <summary>
        ''' A Nullable(Of Boolean) gives three states. Nothing is written as a nil element and stays
        ''' distinct from False after a round trip.
        ''' </summary>
        Private ClinicInField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A plain Boolean, so an unset value and an explicit False look the same once serialized.
        ''' The same holds for TaskIn and TodayIn.
        ''' </summary>
        Private DisconnectedInField As Boolean
        
        ''' <summary>
        ''' A Byte holds 0 to 255. With Option Strict Off an Integer can be assigned without a cast,
        ''' but assigning 256 throws an OverflowException at run time.
        ''' </summary>
        Private DisplaySeqNrField As Byte
        
        Private IDField As System.Guid
        
        ''' <summary>
        ''' Not nullable, so a record whose insert date was never set reports the Date type's
        ''' default value rather than Nothing.
        ''' </summary>
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        Private LAInField As System.Nullable(Of Boolean)
        
        Private NameField As String
        
        ''' <summary>
        ''' ParameterName and ParameterValue are separate strings with no link between them. Either
        ''' may be set, empty or Nothing independently of the other.
        ''' </summary>
        Private ParameterNameField As String
        
        Private ParameterValueField As String
        
        Private StateInField As System.Nullable(Of Boolean)
        
        Private TaskInField As Boolean
        
        Private TodayInField As Boolean
        
        ''' <summary>
        ''' Each public property reads and writes only its matching private field. The fields carry
        ''' no DataMember attribute and are reached only through these properties.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BusinessServiceCd() As String
            Get
                Return Me.BusinessServiceCdField
            End Get
            Set
                Me.BusinessServiceCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClinicIn() As System.Nullable(Of Boolean)
            Get
                Return Me.ClinicInField
            End Get
            Set
                Me.ClinicInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DisconnectedIn() As Boolean
            Get
                Return Me.DisconnectedInField
            End Get
            Set
                Me.DisconnectedInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DisplaySeqNr() As Byte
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
        Public Property LAIn() As System.Nullable(Of Boolean)
            Get
                Return Me.LAInField
            End Get
            Set
                Me.LAInField = value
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
        Public Property ParameterName() As String
            Get
                Return Me.ParameterNameField
            End Get
            Set
                Me.ParameterNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ParameterValue() As String
            Get
                Return Me.ParameterValueField
            End Get
            Set
                Me.ParameterValueField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StateIn() As System.Nullable(Of Boolean)
            Get
                Return Me.StateInField
            End Get
            Set
                Me.StateInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TaskIn() As Boolean
            Get
                Return Me.TaskInField
            End Get
            Set
                Me.TaskInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TodayIn() As Boolean
            Get
                Return Me.TodayInField
            End Get
            Set
                Me.TodayInField = value
            End Set
        End Property
    End Class
End Namespace
