' Carries signature image bytes as a data contract, together with a no-signature reason code,
' three separate capture-time members, a person type, user text, and Guid keys including BFam_ID
' and an optional SPP_ID. Every property is a direct field accessor. As a result, the class
' neither requires an image when the reason code is empty nor derives any capture member from
' another.
Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' DebuggerStepThrough skips these accessors when stepping, and the DataContract name and
    ''' namespace must stay in step with the peer's contract.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.Runtime.Serialization.DataContractAttribute(Name:="SignatureImage", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class SignatureImage
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    Private BFam_IDField As Guid
    ''' <summary>
    ''' CaptureDt, CaptureDtAsSaved and CaptureDtDate are independent: setting one leaves the others
    ''' unchanged, and only CaptureDtDate drops the offset. Ordinal member order sends CaptureDt,
    ''' CaptureDtAsSaved, CaptureDtDate, then CapturedImage, since A precedes D and uppercase D
    ''' precedes lowercase d.
    ''' </summary>
    Private CaptureDtField As Nullable(Of DateTimeOffset)
    Private CaptureDtAsSavedField As Nullable(Of DateTimeOffset)
    Private CaptureDtDateField As Nullable(Of Date)
    ''' <summary>
    ''' The image is held as given and serialized as base64, so a 1,500-byte image becomes 2,000
    ''' characters. Both Nothing and an empty array are accepted.
    ''' </summary>
    Private CapturedImageField() As Byte
    Private IDField As Guid
    Private InsertDtField As Date
    ''' <summary>
    ''' Spelled InsertStfpId with a lowercase d, so its element name differs from the InsertStfpID
    ''' members of other contracts here and cannot be aligned with them without a matching change on
    ''' the peer.
    ''' </summary>
    Private InsertStfpIdField As Guid
    Private NoSignatureReasonCdField As String
    Private PersonTypeField As String
    ''' <summary>
    ''' SPP_ID is nullable while BFam_ID is not, so only SPP_ID can be sent as absent, and an unset
    ''' BFam_ID still goes out as the default Guid.
    ''' </summary>
    Private SPP_IDField As Nullable(Of Guid)
    Private UserTextField As String

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BFam_ID() As Guid
        Get
            Return Me.BFam_IDField
        End Get
        Set(ByVal value As Guid)
            Me.BFam_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CaptureDt() As Nullable(Of DateTimeOffset)
        Get
            Return Me.CaptureDtField
        End Get
        Set(ByVal value As Nullable(Of DateTimeOffset))
            Me.CaptureDtField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CaptureDtAsSaved() As Nullable(Of DateTimeOffset)
        Get
            Return Me.CaptureDtAsSavedField
        End Get
        Set(ByVal value As Nullable(Of DateTimeOffset))
            Me.CaptureDtAsSavedField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CaptureDtDate() As Nullable(Of Date)
        Get
            Return Me.CaptureDtDateField
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me.CaptureDtDateField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CapturedImage() As Byte()
        Get
            Return Me.CapturedImageField
        End Get
        Set(ByVal value() As Byte)
            Me.CapturedImageField = value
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
    Public Property InsertStfpId() As Guid
        Get
            Return Me.InsertStfpIdField
        End Get
        Set(ByVal value As Guid)
            Me.InsertStfpIdField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property NoSignatureReasonCd() As String
        Get
            Return Me.NoSignatureReasonCdField
        End Get
        Set(ByVal value As String)
            Me.NoSignatureReasonCdField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PersonType() As String
        Get
            Return Me.PersonTypeField
        End Get
        Set(ByVal value As String)
            Me.PersonTypeField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SPP_ID() As Nullable(Of Guid)
        Get
            Return Me.SPP_IDField
        End Get
        Set(ByVal value As Nullable(Of Guid))
            Me.SPP_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property UserText() As String
        Get
            Return Me.UserTextField
        End Get
        Set(ByVal value As String)
            Me.UserTextField = value
        End Set
    End Property

End Class
End Namespace
