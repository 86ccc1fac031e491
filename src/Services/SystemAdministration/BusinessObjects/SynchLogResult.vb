' Reports one synchronization run as a data contract. It holds optional start times for the synch,
' upload and download, optional durations, an error count, a Synch string, clinic, agency and user
' identifiers, Guid keys and two arrays of SynchronizationLogDetail. Every property is a bare
' accessor, so nothing computes a duration from the start times or an error count from the
' details, and whoever fills the object must supply each value. Members serialize in ordinal name
' order, for example LAP_ID before LS_ID and SG_ID before StartDownloadDt.
Namespace Services.SystemAdministration.BusinessObjects
''' <summary>
''' The contract name and namespace must match what the peer expects, and DebuggerStepThrough keeps
''' the debugger out of these accessors.
''' </summary>
<System.Runtime.Serialization.DataContractAttribute(Name:="SynchLogResult", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class SynchLogResult
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' The durations are nullable Integers with no unit fixed here, and Nothing means not recorded
    ''' and is sent as nil, distinct from 0.
    ''' </summary>
    Private DownloadDurationField As Nullable(Of Integer)
    Private FFClinicIDField As Nullable(Of Integer)
    ''' <summary>
    ''' Unlike FFClinicID above, FFLocalAgencyID is not nullable, so a result whose agency was never
    ''' set still sends 0.
    ''' </summary>
    Private FFLocalAgencyIDField As Short
    Private LAP_IDField As Nullable(Of Guid)
    Private LS_IDField As Nullable(Of Guid)
    ''' <summary>
    ''' The count is independent of the detail arrays. A result holding three
    ''' SynchronizationLogDetail entries with NbrOfErrors 0 is accepted as it is, and a negative
    ''' count is not rejected.
    ''' </summary>
    Private NbrOfErrorsField As Integer
    Private SG_IDField As Guid
    ''' <summary>
    ''' All start dates are nullable, so a step that never started can be Nothing, and no order
    ''' among SynchStartDt, StartUploadDt and StartDownloadDt is enforced.
    ''' </summary>
    Private StartDownloadDtField As Nullable(Of Date)
    Private StartUploadDtField As Nullable(Of Date)
    Private SynchField As String
    Private SynchStartDtField As Nullable(Of Date)
    ''' <summary>
    ''' The deleted and current detail lists are separate arrays with no link between them. Either
    ''' may be Nothing, and the getters return the stored arrays, so caller edits show through.
    ''' </summary>
    Private SynchronizationLogDetailDeletedListField() As SynchronizationLogDetail
    Private SynchronizationLogDetailListField() As SynchronizationLogDetail
    Private UploadDurationField As Nullable(Of Integer)
    ''' <summary>
    ''' UserID is a String rather than a Guid like the other keys, and it is passed through without
    ''' checks.
    ''' </summary>
    Private UserIDField As String

    ''' <summary>
    ''' Renaming a property changes its element name and may move it in the ordinal order. For
    ''' example, Synch sorts before SynchStartDt, which sorts before
    ''' SynchronizationLogDetailDeletedList because uppercase S precedes lowercase r.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DownloadDuration() As Nullable(Of Integer)
        Get
            Return Me.DownloadDurationField
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.DownloadDurationField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property FFClinicID() As Nullable(Of Integer)
        Get
            Return Me.FFClinicIDField
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.FFClinicIDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property FFLocalAgencyID() As Short
        Get
            Return Me.FFLocalAgencyIDField
        End Get
        Set(ByVal value As Short)
            Me.FFLocalAgencyIDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property LAP_ID() As Nullable(Of Guid)
        Get
            Return Me.LAP_IDField
        End Get
        Set(ByVal value As Nullable(Of Guid))
            Me.LAP_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property LS_ID() As Nullable(Of Guid)
        Get
            Return Me.LS_IDField
        End Get
        Set(ByVal value As Nullable(Of Guid))
            Me.LS_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property NbrOfErrors() As Integer
        Get
            Return Me.NbrOfErrorsField
        End Get
        Set(ByVal value As Integer)
            Me.NbrOfErrorsField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SG_ID() As Guid
        Get
            Return Me.SG_IDField
        End Get
        Set(ByVal value As Guid)
            Me.SG_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property StartDownloadDt() As Nullable(Of Date)
        Get
            Return Me.StartDownloadDtField
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me.StartDownloadDtField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property StartUploadDt() As Nullable(Of Date)
        Get
            Return Me.StartUploadDtField
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me.StartUploadDtField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Synch() As String
        Get
            Return Me.SynchField
        End Get
        Set(ByVal value As String)
            Me.SynchField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SynchStartDt() As Nullable(Of Date)
        Get
            Return Me.SynchStartDtField
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me.SynchStartDtField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SynchronizationLogDetailDeletedList() As SynchronizationLogDetail()
        Get
            Return Me.SynchronizationLogDetailDeletedListField
        End Get
        Set(ByVal value() As SynchronizationLogDetail)
            Me.SynchronizationLogDetailDeletedListField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SynchronizationLogDetailList() As SynchronizationLogDetail()
        Get
            Return Me.SynchronizationLogDetailListField
        End Get
        Set(ByVal value() As SynchronizationLogDetail)
            Me.SynchronizationLogDetailListField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property UploadDuration() As Nullable(Of Integer)
        Get
            Return Me.UploadDurationField
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.UploadDurationField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property UserID() As String
        Get
            Return Me.UserIDField
        End Get
        Set(ByVal value As String)
            Me.UserIDField = value
        End Set
    End Property

End Class
End Namespace
