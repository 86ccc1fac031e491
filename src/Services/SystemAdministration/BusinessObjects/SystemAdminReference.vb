' Defines the data contracts for the system administration service. They are plain property bags
' that DataContractSerializer writes to XML and reads back, and their accessors only store and
' return what they are given. Four classes derive from WICBusinessObject and each describes a
' single record. The other nine derive from Object and implement IExtensibleDataObject; each wraps
' arrays of record types with a session Guid and, depending on the class, a Disconnected flag,
' service messages or an exception. Every contract name equals its class name, and every class
' joins its two namespace literals into the same contract namespace, so renaming a class or
' editing a literal stops the peer from matching it. No member sets Name or Order, so element
' names are the property names and elements appear in ordinal alphabetical order within each
' class.
Option Strict On
Option Explicit On


Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' Holds one response recorded against a logged message, and EBTMessageLog carries arrays of
    ''' it. Its elements come after base-class data members in this order: DispositionCd,
    ''' DispositionDt, EBTHostReturnCd, EBTML_ID, EBTMessageResponseContentsXML, ID, InsertDt,
    ''' InsertStfpID, ResendDt. When an element arrives out of that order, it is not bound to its
    ''' property, and the property keeps its default value.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EBTMessageLogResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObj"& _ 
        "ects")>  _
    Public Class EBTMessageLogResponse
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' Stored exactly as sent. It is Nothing when the element is absent, and no check limits it
        ''' to a fixed set of codes.
        ''' </summary>
        Private DispositionCdField As String
        
        ''' <summary>
        ''' A plain DateTimeOffset cannot be Nothing, so an absent value reads as
        ''' DateTimeOffset.MinValue rather than as missing. ResendDt is nullable and behaves
        ''' differently.
        ''' </summary>
        Private DispositionDtField As System.DateTimeOffset
        
        ''' <summary>
        ''' Kept as a String, so a code such as "05" keeps its leading zero instead of collapsing to
        ''' 5.
        ''' </summary>
        Private EBTHostReturnCdField As String
        
        ''' <summary>
        ''' Separate from ID. Nothing in this class checks that it equals the ID of the
        ''' EBTMessageLog whose list holds this response.
        ''' </summary>
        Private EBTML_IDField As System.Guid
        
        ''' <summary>
        ''' Held as text, not as an XML node. The serializer escapes markup, so a leading "&lt;"
        ''' travels as "&amp;lt;" and is read back as the identical string. Nothing here parses or
        ''' validates the content.
        ''' </summary>
        Private EBTMessageResponseContentsXMLField As String
        
        Private IDField As System.Guid
        
        ''' <summary>
        ''' A Date carries only a Kind and no offset, unlike DispositionDt. Comparing the two needs
        ''' an explicit conversion to a single representation first.
        ''' </summary>
        Private InsertDtField As Date
        
        ''' <summary>
        ''' Guid.Empty when absent, and the setter accepts any Guid without checking it.
        ''' </summary>
        Private InsertStfpIDField As System.Guid
        
        ''' <summary>
        ''' HasValue is False when no value was sent. Read it through HasValue or GetValueOrDefault,
        ''' because Value throws InvalidOperationException when the field is empty.
        ''' </summary>
        Private ResendDtField As System.Nullable(Of System.DateTimeOffset)
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DispositionCd() As String
            Get
                ' Returns the stored value as is. No accessor in any class here trims, defaults or
                ' validates.
                Return Me.DispositionCdField
            End Get
            Set
                Me.DispositionCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DispositionDt() As System.DateTimeOffset
            Get
                Return Me.DispositionDtField
            End Get
            Set
                Me.DispositionDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EBTHostReturnCd() As String
            Get
                Return Me.EBTHostReturnCdField
            End Get
            Set
                Me.EBTHostReturnCdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ID and EBTML_ID are both Guids, so swapping them compiles without complaint and only the
        ''' property names keep them apart.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EBTML_ID() As System.Guid
            Get
                Return Me.EBTML_IDField
            End Get
            Set
                Me.EBTML_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EBTMessageResponseContentsXML() As String
            Get
                Return Me.EBTMessageResponseContentsXMLField
            End Get
            Set
                Me.EBTMessageResponseContentsXMLField = value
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
        
        ''' <summary>
        ''' Nullable(Of DateTimeOffset) lets the peer omit the value without it turning into
        ''' MinValue.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResendDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.ResendDtField
            End Get
            Set
                Me.ResendDtField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one logged message with its XML contents and two arrays of EBTMessageLogResponse. The
    ''' two arrays are stored independently. Nothing moves an entry from one to the other or keeps a
    ''' response out of both.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EBTMessageLog", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessO"& _ 
        "bjects")>  _
    Public Class EBTMessageLog
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' Handled like the response contents: a String that is escaped on the wire and never
        ''' parsed here.
        ''' </summary>
        Private EBTMessageContentsXMLField As String
        
        ''' <summary>
        ''' Non-nullable, so an absent value reads as DateTimeOffset.MinValue.
        ''' </summary>
        Private EBTMessageDtField As System.DateTimeOffset
        
        ''' <summary>
        ''' A separate field, not a view of the main list. It stays Nothing until it is set or
        ''' filled by deserialization.
        ''' </summary>
        Private EBTMessageLogResponseDeletedListField() As EBTMessageLogResponse
        
        Private EBTMessageLogResponseListField() As EBTMessageLogResponse
        
        ''' <summary>
        ''' A free String. EBTMessageTypeCode has a property with the same name, but nothing here
        ''' looks the code up or validates against it.
        ''' </summary>
        Private EBTMessageTypeCdField As String
        
        Private IDField As System.Guid
        
        ''' <summary>
        ''' Guid.Empty when absent, with no check that it refers to anything.
        ''' </summary>
        Private Incf_IDField As System.Guid
        
        ''' <summary>
        ''' Date without offset, in contrast to EBTMessageDt, which is a DateTimeOffset.
        ''' </summary>
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EBTMessageContentsXML() As String
            Get
                Return Me.EBTMessageContentsXMLField
            End Get
            Set
                Me.EBTMessageContentsXMLField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EBTMessageDt() As System.DateTimeOffset
            Get
                Return Me.EBTMessageDtField
            End Get
            Set
                Me.EBTMessageDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EBTMessageLogResponseDeletedList() As EBTMessageLogResponse()
            Get
                ' Returns the array object itself, so changing an element through the result
                ' changes this log.
                Return Me.EBTMessageLogResponseDeletedListField
            End Get
            Set
                ' Stores the caller's reference without copying. Later writes into that array show
                ' up here.
                Me.EBTMessageLogResponseDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EBTMessageLogResponseList() As EBTMessageLogResponse()
            Get
                ' After deserialization this is Nothing if the element was absent and a
                ' zero-length array if it was present but empty. A loop over it needs a Nothing
                ' check first.
                Return Me.EBTMessageLogResponseListField
            End Get
            Set
                Me.EBTMessageLogResponseListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EBTMessageTypeCd() As String
            Get
                Return Me.EBTMessageTypeCdField
            End Get
            Set
                Me.EBTMessageTypeCdField = value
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
        Public Property Incf_ID() As System.Guid
            Get
                Return Me.Incf_IDField
            End Get
            Set
                Me.Incf_IDField = value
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
    End Class
    
    ''' <summary>
    ''' Holds one sequence row: a batch code, an Integer counter, and insert and modify stamps. It
    ''' only stores these values; any reserving or incrementing of NextID happens in the code that
    ''' uses it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EBTOnlineFileSequence", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Bu"& _ 
        "sinessObjects")>  _
    Public Class EBTOnlineFileSequence
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' Nothing when absent, and no uniqueness or format rule applies here.
        ''' </summary>
        Private BatchCdField As String
        
        Private IDField As System.Guid
        
        ''' <summary>
        ''' InsertDt and InsertStfpID are set independently of ModifyDt and ModifyStfpID, and no
        ''' accessor copies one pair into the other.
        ''' </summary>
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        ''' <summary>
        ''' Not updated automatically when other properties change. Whoever edits the object must
        ''' set ModifyDt and ModifyStfpID.
        ''' </summary>
        Private ModifyDtField As Date
        
        Private ModifyStfpIDField As System.Guid
        
        ''' <summary>
        ''' Covers the full Integer range. An absent element deserializes as 0, which cannot be told
        ''' apart from a stored 0.
        ''' </summary>
        Private NextIDField As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BatchCd() As String
            Get
                Return Me.BatchCdField
            End Get
            Set
                Me.BatchCdField = value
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
        
        ''' <summary>
        ''' The setter takes any Integer, including negative numbers, and nothing keeps the value
        ''' increasing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NextID() As Integer
            Get
                Return Me.NextIDField
            End Get
            Set
                Me.NextIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one message type: a code, a description, a display order, two flags and a status.
    ''' After base-class members, its wire order is DisplaySeqNr, EBTMessageTypeCd,
    ''' EBTMessageTypeDc, ID, MessageQueryIn, MessageResendIn, Status.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EBTMessageTypeCode", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Busines"& _ 
        "sObjects")>  _
    Public Class EBTMessageTypeCode
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' Short limits the value to -32768 through 32767. Duplicates are allowed, and sorting by
        ''' this value is left to callers.
        ''' </summary>
        Private DisplaySeqNrField As Short
        
        Private EBTMessageTypeCdField As String
        
        ''' <summary>
        ''' Nothing when absent. No length or content rule applies.
        ''' </summary>
        Private EBTMessageTypeDcField As String
        
        Private IDField As System.Guid
        
        ''' <summary>
        ''' An absent element leaves False, so a peer that omits this flag is read as having it off.
        ''' </summary>
        Private MessageQueryInField As Boolean
        
        ''' <summary>
        ''' Independent of MessageQueryIn: both, either or neither may be True.
        ''' </summary>
        Private MessageResendInField As Boolean
        
        ''' <summary>
        ''' A free String, and nothing here restricts its values.
        ''' </summary>
        Private StatusField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DisplaySeqNr() As Short
            Get
                Return Me.DisplaySeqNrField
            End Get
            Set
                Me.DisplaySeqNrField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EBTMessageTypeCd() As String
            Get
                Return Me.EBTMessageTypeCdField
            End Get
            Set
                Me.EBTMessageTypeCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EBTMessageTypeDc() As String
            Get
                Return Me.EBTMessageTypeDcField
            End Get
            Set
                Me.EBTMessageTypeDcField = value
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
        Public Property MessageQueryIn() As Boolean
            Get
                Return Me.MessageQueryInField
            End Get
            Set
                Me.MessageQueryInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MessageResendIn() As Boolean
            Get
                Return Me.MessageResendInField
            End Get
            Set
                Me.MessageResendInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                Me.StatusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps arrays of PeerGroup with a session Guid. Unlike the four record classes, it derives
    ''' from Object and implements IExtensibleDataObject itself. Its wire order is
    ''' PeerGroupDeletedList, PeerGroupList, SessionID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PeerGroupReadOnlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministr"& _ 
        "ation.BusinessObjects")>  _
    Public Class PeerGroupReadOnlyDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' During a read, the serializer puts elements it did not recognise here, and it writes
        ''' them back out on the next write. The field is not a data member itself.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' An array separate from PeerGroupList. Nothing keeps the two disjoint.
        ''' </summary>
        Private PeerGroupDeletedListField() As PeerGroup
        
        Private PeerGroupListField() As PeerGroup
        
        ''' <summary>
        ''' Guid.Empty when absent, and no check ties it to any session.
        ''' </summary>
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' Setting this to Nothing discards any unrecognised elements. A read-modify-write pass
        ''' would then drop members that a newer contract on the peer added.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PeerGroupDeletedList() As PeerGroup()
            Get
                Return Me.PeerGroupDeletedListField
            End Get
            Set
                Me.PeerGroupDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PeerGroupList() As PeerGroup()
            Get
                Return Me.PeerGroupListField
            End Get
            Set
                Me.PeerGroupListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries two pairs of arrays, one for AvailableRole and one for StaffPerson, plus a
    ''' Disconnected flag, service messages and a session Guid. Its wire order is
    ''' AvailableRoleDeletedList, AvailableRoleList, Disconnected, ServiceMessages, SessionID,
    ''' StaffPersonDeletedList, StaffPersonList.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Busin"& _ 
        "essObjects")>  _
    Public Class UserDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The AvailableRole arrays and the StaffPerson arrays are stored independently. Nothing
        ''' links a role entry to a staff entry or makes the lengths match.
        ''' </summary>
        Private AvailableRoleDeletedListField() As AvailableRole
        
        Private AvailableRoleListField() As AvailableRole
        
        ''' <summary>
        ''' False when absent. Nothing in this class reads it or acts on it.
        ''' </summary>
        Private DisconnectedField As Boolean
        
        ''' <summary>
        ''' May be Nothing or zero-length, and the two deserialize differently, so test for Nothing
        ''' before reading Length.
        ''' </summary>
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        Private StaffPersonDeletedListField() As StaffPerson
        
        Private StaffPersonListField() As StaffPerson
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AvailableRoleDeletedList() As AvailableRole()
            Get
                Return Me.AvailableRoleDeletedListField
            End Get
            Set
                Me.AvailableRoleDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AvailableRoleList() As AvailableRole()
            Get
                Return Me.AvailableRoleListField
            End Get
            Set
                Me.AvailableRoleListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set
                Me.DisconnectedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Individual elements may also be Nothing, because a String array puts no restriction on
        ''' them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set
                Me.ServiceMessagesField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StaffPersonDeletedList() As StaffPerson()
            Get
                Return Me.StaffPersonDeletedListField
            End Get
            Set
                Me.StaffPersonDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StaffPersonList() As StaffPerson()
            Get
                Return Me.StaffPersonListField
            End Get
            Set
                Me.StaffPersonListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries ActiveSessionHeader arrays and ActiveSessionReadOnly arrays, each with a matching
    ''' deleted array, plus an exception slot and a session Guid. Its wire order starts with the two
    ''' header arrays, then the two read-only arrays, then EntityException and SessionID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ActiveSessionReadOnlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdmi"& _ 
        "nistration.BusinessObjects")>  _
    Public Class ActiveSessionReadOnlyDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The header arrays and the row arrays are independent. Their lengths need not match, and
        ''' no index links a header to a row.
        ''' </summary>
        Private ActiveSessionHeaderDeletedListField() As ActiveSessionHeader
        
        Private ActiveSessionHeaderListField() As ActiveSessionHeader
        
        Private ActiveSessionReadOnlyDeletedListField() As ActiveSessionReadOnly
        
        Private ActiveSessionReadOnlyListField() As ActiveSessionReadOnly
        
        ''' <summary>
        ''' Declared as System.Exception. A derived exception type can be written only if the
        ''' serializer is told about it as a known type.
        ''' </summary>
        Private EntityExceptionField As System.Exception
        
        Private SessionIDField As System.Guid
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ActiveSessionHeaderDeletedList() As ActiveSessionHeader()
            Get
                Return Me.ActiveSessionHeaderDeletedListField
            End Get
            Set
                Me.ActiveSessionHeaderDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ActiveSessionHeaderList() As ActiveSessionHeader()
            Get
                Return Me.ActiveSessionHeaderListField
            End Get
            Set
                Me.ActiveSessionHeaderListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ActiveSessionReadOnlyDeletedList() As ActiveSessionReadOnly()
            Get
                Return Me.ActiveSessionReadOnlyDeletedListField
            End Get
            Set
                Me.ActiveSessionReadOnlyDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ActiveSessionReadOnlyList() As ActiveSessionReadOnly()
            Get
                Return Me.ActiveSessionReadOnlyListField
            End Get
            Set
                Me.ActiveSessionReadOnlyListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing when no exception was set. Check for Nothing before reading Message or other
        ''' members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntityException() As System.Exception
            Get
                Return Me.EntityExceptionField
            End Get
            Set
                Me.EntityExceptionField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries full ActiveSession arrays, rather than the header and read-only shapes, with an
    ''' exception slot and a session Guid. Its wire order is ActiveSessionDeletedList,
    ''' ActiveSessionList, EntityException, SessionID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ActiveSessionDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdminist"& _ 
        "ration.BusinessObjects")>  _
    Public Class ActiveSessionDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A separate array from ActiveSessionList. The same ActiveSession object may be placed in
        ''' both, because nothing checks membership.
        ''' </summary>
        Private ActiveSessionDeletedListField() As ActiveSession
        
        Private ActiveSessionListField() As ActiveSession
        
        ''' <summary>
        ''' Follows the same Exception typing and known-type rule as the read-only session entity.
        ''' </summary>
        Private EntityExceptionField As System.Exception
        
        Private SessionIDField As System.Guid
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ActiveSessionDeletedList() As ActiveSession()
            Get
                Return Me.ActiveSessionDeletedListField
            End Get
            Set
                Me.ActiveSessionDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ActiveSessionList() As ActiveSession()
            Get
                Return Me.ActiveSessionListField
            End Get
            Set
                Me.ActiveSessionListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntityException() As System.Exception
            Get
                Return Me.EntityExceptionField
            End Get
            Set
                Me.EntityExceptionField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps SearchErrorLogs results with a Disconnected flag, service messages and a session Guid,
    ''' but has no exception slot. Its wire order is Disconnected, SearchErrorLogsDeletedList,
    ''' SearchErrorLogsList, ServiceMessages, SessionID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ErrorLogSearchResultsDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Syste"& _ 
        "mAdministration.BusinessObjects")>  _
    Public Class ErrorLogSearchResultsDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' False when absent. This flag is stored alongside the results and does not affect them.
        ''' </summary>
        Private DisconnectedField As Boolean
        
        Private SearchErrorLogsDeletedListField() As SearchErrorLogs
        
        Private SearchErrorLogsListField() As SearchErrorLogs
        
        ''' <summary>
        ''' Nothing when absent, and a zero-length array when the element is present but empty.
        ''' </summary>
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set
                Me.DisconnectedField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SearchErrorLogsDeletedList() As SearchErrorLogs()
            Get
                Return Me.SearchErrorLogsDeletedListField
            End Get
            Set
                Me.SearchErrorLogsDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SearchErrorLogsList() As SearchErrorLogs()
            Get
                ' Returns the array reference, so a caller that sorts it in place reorders this
                ' object's results.
                Return Me.SearchErrorLogsListField
            End Get
            Set
                Me.SearchErrorLogsListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set
                Me.ServiceMessagesField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps StaffPersonSearchResult rows with an exception slot and a session Guid. Unlike
    ''' UserDatasetEntity, it has no Disconnected flag or ServiceMessages. Its wire order is
    ''' EntityException, SessionID, StaffPersonSearchResultDeletedList, StaffPersonSearchResultList.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserSearchResultsDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdmin"& _ 
        "istration.BusinessObjects")>  _
    Public Class UserSearchResultsDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Any derived exception type stored here needs to be known to the serializer before it can
        ''' be sent.
        ''' </summary>
        Private EntityExceptionField As System.Exception
        
        Private SessionIDField As System.Guid
        
        Private StaffPersonSearchResultDeletedListField() As StaffPersonSearchResult
        
        ''' <summary>
        ''' Nothing when the element was absent. Guard before iterating.
        ''' </summary>
        Private StaffPersonSearchResultListField() As StaffPersonSearchResult
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntityException() As System.Exception
            Get
                Return Me.EntityExceptionField
            End Get
            Set
                Me.EntityExceptionField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StaffPersonSearchResultDeletedList() As StaffPersonSearchResult()
            Get
                Return Me.StaffPersonSearchResultDeletedListField
            End Get
            Set
                Me.StaffPersonSearchResultDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StaffPersonSearchResultList() As StaffPersonSearchResult()
            Get
                Return Me.StaffPersonSearchResultListField
            End Get
            Set
                Me.StaffPersonSearchResultListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps ForwardFacingID entries with an exception slot and a session Guid. Its wire order is
    ''' EntityException, ForwardFacingIDDeletedList, ForwardFacingIDList, SessionID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ForwardFacingIDDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdminist"& _ 
        "ration.BusinessObjects")>  _
    Public Class ForwardFacingIDDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private EntityExceptionField As System.Exception
        
        ''' <summary>
        ''' Independent of ForwardFacingIDList, and nothing keeps an entry out of both.
        ''' </summary>
        Private ForwardFacingIDDeletedListField() As ForwardFacingID
        
        Private ForwardFacingIDListField() As ForwardFacingID
        
        ''' <summary>
        ''' Guid.Empty when absent. No accessor fills it in.
        ''' </summary>
        Private SessionIDField As System.Guid
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntityException() As System.Exception
            Get
                Return Me.EntityExceptionField
            End Get
            Set
                Me.EntityExceptionField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ForwardFacingIDDeletedList() As ForwardFacingID()
            Get
                Return Me.ForwardFacingIDDeletedListField
            End Get
            Set
                Me.ForwardFacingIDDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ForwardFacingIDList() As ForwardFacingID()
            Get
                Return Me.ForwardFacingIDListField
            End Get
            Set
                Me.ForwardFacingIDListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps BroadcastMessage entries with the same Disconnected, ServiceMessages and SessionID
    ''' members that UserDatasetEntity and the error log results carry. Its wire order is
    ''' BroadcastMessageDeletedList, BroadcastMessageList, Disconnected, ServiceMessages, SessionID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BroadcastMessageDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdminist"& _ 
        "ration.BusinessObjects")>  _
    Public Class BroadcastMessageDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A separate array from BroadcastMessageList. It stays Nothing until it is set or filled
        ''' by deserialization.
        ''' </summary>
        Private BroadcastMessageDeletedListField() As BroadcastMessage
        
        Private BroadcastMessageListField() As BroadcastMessage
        
        ''' <summary>
        ''' False when absent. Nothing in this class reads or changes it.
        ''' </summary>
        Private DisconnectedField As Boolean
        
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BroadcastMessageDeletedList() As BroadcastMessage()
            Get
                Return Me.BroadcastMessageDeletedListField
            End Get
            Set
                Me.BroadcastMessageDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BroadcastMessageList() As BroadcastMessage()
            Get
                Return Me.BroadcastMessageListField
            End Get
            Set
                Me.BroadcastMessageListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set
                Me.DisconnectedField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceMessages() As String()
            Get
                ' Returns the array itself, so appending requires building a new array and
                ' assigning it through the setter.
                Return Me.ServiceMessagesField
            End Get
            Set
                Me.ServiceMessagesField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same member layout as BroadcastMessageDatasetEntity, but over
    ''' BroadcastMessageReadOnly. Because the contract names differ, the peer cannot accept one
    ''' class in place of the other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BroadcastMessageReadOnlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Syst"& _ 
        "emAdministration.BusinessObjects")>  _
    Public Class BroadcastMessageReadOnlyDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Kept apart from BroadcastMessageReadOnlyList, and nothing moves entries between the two.
        ''' </summary>
        Private BroadcastMessageReadOnlyDeletedListField() As BroadcastMessageReadOnly
        
        Private BroadcastMessageReadOnlyListField() As BroadcastMessageReadOnly
        
        ''' <summary>
        ''' False when absent, which is the same as an explicit False.
        ''' </summary>
        Private DisconnectedField As Boolean
        
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BroadcastMessageReadOnlyDeletedList() As BroadcastMessageReadOnly()
            Get
                Return Me.BroadcastMessageReadOnlyDeletedListField
            End Get
            Set
                Me.BroadcastMessageReadOnlyDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BroadcastMessageReadOnlyList() As BroadcastMessageReadOnly()
            Get
                Return Me.BroadcastMessageReadOnlyListField
            End Get
            Set
                Me.BroadcastMessageReadOnlyListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set
                Me.DisconnectedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' May be Nothing, zero-length, or hold Nothing elements. Each case needs its own check
        ''' before use.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set
                Me.ServiceMessagesField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                ' Guid.Empty when absent. No accessor checks or changes the value.
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
End Namespace
