Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' Members are serialized in ordinal name order: BatchCd, Detail, GroupId, ID, InsertDt,
    ''' RecordCd, SortOrder.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="BatchLogResult", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class BatchLogResult
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' BatchCd, Detail and RecordCd are plain strings with no length or format check here; each may
    ''' be Nothing, including after deserializing a message that leaves it out.
    ''' </summary>
    Private BatchCdField As String
    Private DetailField As String
    ''' <summary>
    ''' GroupId may be Nothing. Reading .Value without HasValue throws InvalidOperationException.
    ''' </summary>
    Private GroupIdField As Nullable(Of Guid)
    ''' <summary>
    ''' ID and InsertDt are value types, so a message that leaves them out still yields a value: the
    ''' type's default, never Nothing, which callers cannot tell apart from a default that was
    ''' actually sent.
    ''' </summary>
    Private IDField As Guid
    Private InsertDtField As Date
    Private RecordCdField As String
    ''' <summary>
    ''' Byte arrays compare by reference, so sorting or matching on SortOrder needs a byte-by-byte
    ''' comparison. The getter shares the stored array.
    ''' </summary>
    Private SortOrderField() As Byte

    ''' <summary>
    ''' Each DataMember here sets no Name or Order, so the wire name is the property name and
    ''' ordering follows the rule in the class summary; renaming a property changes the contract.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BatchCd() As String
        Get
            Return Me.BatchCdField
        End Get
        Set(ByVal value As String)
            ' Setters store the value unchecked; the serializer fills the object through these
            ' setters, so any validation added here would also run on incoming messages.
            Me.BatchCdField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Detail() As String
        Get
            Return Me.DetailField
        End Get
        Set(ByVal value As String)
            Me.DetailField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property GroupId() As Nullable(Of Guid)
        Get
            Return Me.GroupIdField
        End Get
        Set(ByVal value As Nullable(Of Guid))
            ' Assigning Nothing clears HasValue rather than throwing.
            Me.GroupIdField = value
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
    Public Property InsertDt() As Date
        Get
            Return Me.InsertDtField
        End Get
        Set(ByVal value As Date)
            Me.InsertDtField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property RecordCd() As String
        Get
            Return Me.RecordCdField
        End Get
        Set(ByVal value As String)
            Me.RecordCdField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SortOrder() As Byte()
        Get
            Return Me.SortOrderField
        End Get
        Set(ByVal value() As Byte)
            ' The caller's array is kept as is, so later changes the caller makes to that array
            ' show up in SortOrder.
            Me.SortOrderField = value
        End Set
    End Property

End Class
End Namespace
