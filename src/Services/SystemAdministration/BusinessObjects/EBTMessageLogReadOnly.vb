' Carries one logged message record across the service boundary as a data contract. It holds the
' message and response XML as text, a disposition code, text and timestamp, a type code and
' description, several Guid keys, an economic unit number and two arrays of EBTMessageLogResponse.
' Each property is a plain get/set over a private field, so the serializer reads and writes values
' unchanged, and nothing here validates, derives or links them. Members go on the wire in ordinal
' name order, after any members the base class contributes, which is the order the declarations
' already follow.
Namespace Services.SystemAdministration.BusinessObjects
''' <summary>
''' The Name and Namespace arguments fix the XML contract identity, so the class can be renamed or
''' moved without changing the wire format, but editing either string breaks agreement with the
''' peer. DebuggerStepThrough makes the debugger step over these accessors. Despite the class name,
''' every property has a public setter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.Runtime.Serialization.DataContractAttribute(Name:="EBTMessageLogReadOnly", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
Public Class EBTMessageLogReadOnly
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    Private DispositionCdField As String
    ''' <summary>
    ''' DateTimeOffset keeps the UTC offset with the value, unlike InsertDt below, which is a plain
    ''' Date, so converting between them needs an explicit choice of offset.
    ''' </summary>
    Private DispositionDtTmField As DateTimeOffset
    Private DispositionTextField As String
    ''' <summary>
    ''' Both XML payloads are plain strings that are neither parsed nor checked here, and they
    ''' travel as escaped text inside their element, not as nested XML.
    ''' </summary>
    Private EBTMessageContentsXMLField As String
    Private EBTMessageDtField As DateTimeOffset
    ''' <summary>
    ''' These are two separate arrays of the same element type, and nothing here keeps them apart,
    ''' so an item may sit in both, either or neither. Either array may be Nothing, which serializes
    ''' as a nil element.
    ''' </summary>
    Private EBTMessageLogResponseDeletedListField() As EBTMessageLogResponse
    Private EBTMessageLogResponseListField() As EBTMessageLogResponse
    Private EBTMessageResponseContentsXMLField As String
    Private EBTMessageTypeCdField As String
    Private EBTMessageTypeDcField As String
    Private EMLR_IDField As Guid
    ''' <summary>
    ''' This Integer is 0 when never set or when the incoming message omits it, so an unset value
    ''' cannot be told from a real 0.
    ''' </summary>
    Private EconomicUnitNrField As Integer
    Private IDField As Guid
    Private Incf_IDField As Guid
    Private InsertDtField As Date
    Private InsertStfpIDField As Guid

    ''' <summary>
    ''' No explicit Name is given, so the property name is the wire name, and renaming a property
    ''' renames its element and can move it in the order. For example, EMLR_ID sorts before
    ''' EconomicUnitNr because uppercase M precedes lowercase c.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DispositionCd() As String
        Get
            Return Me.DispositionCdField
        End Get
        Set(ByVal value As String)
            Me.DispositionCdField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DispositionDtTm() As DateTimeOffset
        Get
            Return Me.DispositionDtTmField
        End Get
        Set(ByVal value As DateTimeOffset)
            Me.DispositionDtTmField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DispositionText() As String
        Get
            Return Me.DispositionTextField
        End Get
        Set(ByVal value As String)
            Me.DispositionTextField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EBTMessageContentsXML() As String
        Get
            Return Me.EBTMessageContentsXMLField
        End Get
        Set(ByVal value As String)
            Me.EBTMessageContentsXMLField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EBTMessageDt() As DateTimeOffset
        Get
            Return Me.EBTMessageDtField
        End Get
        Set(ByVal value As DateTimeOffset)
            Me.EBTMessageDtField = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored array itself, and the setter keeps the caller's array rather
    ''' than a copy, so element edits through either side are shared.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EBTMessageLogResponseDeletedList() As EBTMessageLogResponse()
        Get
            Return Me.EBTMessageLogResponseDeletedListField
        End Get
        Set(ByVal value() As EBTMessageLogResponse)
            Me.EBTMessageLogResponseDeletedListField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EBTMessageLogResponseList() As EBTMessageLogResponse()
        Get
            Return Me.EBTMessageLogResponseListField
        End Get
        Set(ByVal value() As EBTMessageLogResponse)
            Me.EBTMessageLogResponseListField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EBTMessageResponseContentsXML() As String
        Get
            Return Me.EBTMessageResponseContentsXMLField
        End Get
        Set(ByVal value As String)
            Me.EBTMessageResponseContentsXMLField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EBTMessageTypeCd() As String
        Get
            Return Me.EBTMessageTypeCdField
        End Get
        Set(ByVal value As String)
            Me.EBTMessageTypeCdField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EBTMessageTypeDc() As String
        Get
            Return Me.EBTMessageTypeDcField
        End Get
        Set(ByVal value As String)
            Me.EBTMessageTypeDcField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EMLR_ID() As Guid
        Get
            Return Me.EMLR_IDField
        End Get
        Set(ByVal value As Guid)
            Me.EMLR_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EconomicUnitNr() As Integer
        Get
            Return Me.EconomicUnitNrField
        End Get
        Set(ByVal value As Integer)
            Me.EconomicUnitNrField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ID() As Guid
        Get
            Return Me.IDField
        End Get
        Set(ByVal value As Guid)
            Me.IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Incf_ID() As Guid
        Get
            Return Me.Incf_IDField
        End Get
        Set(ByVal value As Guid)
            Me.Incf_IDField = value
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
    Public Property InsertStfpID() As Guid
        Get
            Return Me.InsertStfpIDField
        End Get
        Set(ByVal value As Guid)
            Me.InsertStfpIDField = value
        End Set
    End Property

End Class
End Namespace
