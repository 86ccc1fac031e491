' Defines the message shapes that carry administration data across a service boundary through the
' data contract serializer. Most classes hold one or more pairs of arrays of a single element
' type, a current list and a deleted list, plus a SessionID Guid. Most also carry a Disconnected
' flag and a ServiceMessages array, while EMailMessage and NDTValidationResults carry only scalar
' fields and string arrays. No class holds logic: every property only reads or writes its own
' backing field, so validation and the meaning of each value rest with whoever fills or reads
' these objects. Each class keeps unrecognised incoming XML in ExtensionData, so that data
' survives a read-and-resend round trip.
Option Explicit On
Option Strict On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects

    ''' <summary>
    ''' The DataContract Name and Namespace set the XML name and namespace this type has on the
    ''' wire, and both sides must use the same pair or the serializer will not match the type.
    ''' Renaming the class alone leaves the wire contract unchanged, but editing either string
    ''' changes it. DebuggerStepThrough makes the debugger step over these accessors instead of into
    ''' them.
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="AuthorizationKeysDataSetEntity", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class AuthorizationKeysDataSetEntity
        Implements IExtensibleDataObject

        ''' <summary>
        ''' On deserialisation the serializer puts any incoming members this contract does not
        ''' declare into this object and writes them back out on serialisation. Replacing it or
        ''' setting it to Nothing drops those members from the next outgoing message. It is not a
        ''' DataMember and never appears as an element of its own.
        ''' </summary>
        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                ' Returns Nothing until the serializer or a caller has assigned a value.
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        ''' <summary>
        ''' None of these DataMember attributes sets Order, so the serializer writes members in
        ''' ordinal alphabetical order by name, not in declaration order. Here the order is
        ''' AuthorizationKeysDeletedList, AuthorizationKeysList, Disconnected, ServiceMessages,
        ''' SessionID. ServiceMessages precedes SessionID because r sorts before s. No member is
        ''' marked required, so an element missing from incoming XML leaves its field at the type
        ''' default instead of failing.
        ''' </summary>
        <DataMember()>
        Public Property AuthorizationKeysDeletedList() As AuthorizationKeys()
            Get
                ' Hands back the stored array reference itself, so a caller that changes elements
                ' through the getter changes this object's contents too.
                Return m_AuthorizationKeysDeletedList
            End Get
            Set(value As AuthorizationKeys())
                ' Stores the caller's array reference; later changes the caller makes to that
                ' array show up here.
                m_AuthorizationKeysDeletedList = value
            End Set
        End Property
        ''' <summary>
        ''' The parentheses after the field name make this an array of AuthorizationKeys, the same
        ''' as writing As AuthorizationKeys(). It starts as Nothing, not as an empty array, so
        ''' readers must test for Nothing before reading Length or looping.
        ''' </summary>
        Private m_AuthorizationKeysDeletedList() As AuthorizationKeys

        ''' <summary>
        ''' This array and the deleted list are independent. Nothing in the class keeps them the
        ''' same length, stops an element from sitting in both, or checks for duplicates within
        ''' either one.
        ''' </summary>
        <DataMember()>
        Public Property AuthorizationKeysList() As AuthorizationKeys()
            Get
                Return m_AuthorizationKeysList
            End Get
            Set(value As AuthorizationKeys())
                m_AuthorizationKeysList = value
            End Set
        End Property
        Private m_AuthorizationKeysList() As AuthorizationKeys

        ''' <summary>
        ''' A Boolean member absent from the incoming XML deserialises as False, so a receiver
        ''' cannot tell an explicit False from an omitted value.
        ''' </summary>
        <DataMember()>
        Public Property Disconnected() As Boolean
            Get
                Return m_Disconnected
            End Get
            Set(value As Boolean)
                ' Visual Basic identifiers are case-insensitive, so Value here names the setter's
                ' value parameter.
                m_Disconnected = Value
            End Set
        End Property
        Private m_Disconnected As Boolean

        ''' <summary>
        ''' Both the array and any element in it may be Nothing; an empty array and Nothing arrive
        ''' as different things, one as an empty element and one as a nil element.
        ''' </summary>
        <DataMember()>
        Public Property ServiceMessages() As String()
            Get
                Return m_ServiceMessages
            End Get
            Set(value As String())
                m_ServiceMessages = Value
            End Set
        End Property
        Private m_ServiceMessages() As String

        ''' <summary>
        ''' Guid is a value type, so when this member is missing from the XML the field holds
        ''' Guid.Empty, never Nothing. No setter checks for an empty Guid.
        ''' </summary>
        <DataMember()>
        Public Property SessionID() As Guid
            Get
                Return m_SessionID
            End Get
            Set(value As Guid)
                m_SessionID = Value
            End Set
        End Property
        Private m_SessionID As Guid

    End Class

    ''' <summary>
    ''' Has the same member layout as AuthorizationKeysDataSetEntity, with BatchLogResult elements.
    ''' The contract name and array element names differ, so the two are not interchangeable on the
    ''' wire.
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="BatchLogResultDatasetEntity", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class BatchLogResultDatasetEntity
        Implements IExtensibleDataObject

        ''' <summary>
        ''' Each class keeps its own ExtensionData, so unknown members received in one message type
        ''' are never carried into another.
        ''' </summary>
        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        <DataMember()>
        Public Property BatchLogResultDeletedList() As BatchLogResult()
            Get
                Return m_BatchLogResultDeletedList
            End Get
            Set(value As BatchLogResult())
                m_BatchLogResultDeletedList = value
            End Set
        End Property
        Private m_BatchLogResultDeletedList() As BatchLogResult

        ''' <summary>
        ''' Serialised after BatchLogResultDeletedList, because Deleted sorts before List.
        ''' </summary>
        <DataMember()>
        Public Property BatchLogResultList() As BatchLogResult()
            Get
                Return m_BatchLogResultList
            End Get
            Set(value As BatchLogResult())
                m_BatchLogResultList = Value
            End Set
        End Property
        Private m_BatchLogResultList() As BatchLogResult

        <DataMember()>
        Public Property Disconnected() As Boolean
            Get
                Return m_Disconnected
            End Get
            Set(value As Boolean)
                m_Disconnected = Value
            End Set
        End Property
        Private m_Disconnected As Boolean

        <DataMember()>
        Public Property ServiceMessages() As String()
            Get
                Return m_ServiceMessages
            End Get
            Set(value As String())
                m_ServiceMessages = Value
            End Set
        End Property
        Private m_ServiceMessages() As String

        <DataMember()>
        Public Property SessionID() As Guid
            Get
                Return m_SessionID
            End Get
            Set(value As Guid)
                m_SessionID = Value
            End Set
        End Property
        Private m_SessionID As Guid

    End Class

    ''' <summary>
    ''' Unlike the other list-pair classes except EBTMessageLogReadOnlyDatasetEntity, this one has
    ''' no ServiceMessages member. Wire order here is Disconnected, EBTMessageLogDeletedList,
    ''' EBTMessageLogList, SessionID.
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="EBTMessageLogDatasetEntity", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class EBTMessageLogDatasetEntity
        Implements IExtensibleDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        <DataMember()>
        Public Property Disconnected() As Boolean
            Get
                Return m_Disconnected
            End Get
            Set(value As Boolean)
                m_Disconnected = Value
            End Set
        End Property
        Private m_Disconnected As Boolean

        ''' <summary>
        ''' Holds EBTMessageLog elements; the read-only entity below uses the same property names
        ''' with a different element type.
        ''' </summary>
        <DataMember()>
        Public Property EBTMessageLogDeletedList() As EBTMessageLog()
            Get
                Return m_EBTMessageLogDeletedList
            End Get
            Set(value As EBTMessageLog())
                m_EBTMessageLogDeletedList = Value
            End Set
        End Property
        Private m_EBTMessageLogDeletedList() As EBTMessageLog

        <DataMember()>
        Public Property EBTMessageLogList() As EBTMessageLog()
            Get
                Return m_EBTMessageLogList
            End Get
            Set(value As EBTMessageLog())
                m_EBTMessageLogList = Value
            End Set
        End Property
        Private m_EBTMessageLogList() As EBTMessageLog

        <DataMember()>
        Public Property SessionID() As Guid
            Get
                Return m_SessionID
            End Get
            Set(value As Guid)
                m_SessionID = Value
            End Set
        End Property
        Private m_SessionID As Guid

    End Class

    ''' <summary>
    ''' Shares every member name with EBTMessageLogDatasetEntity, but both arrays hold
    ''' EBTMessageLogReadOnly elements and the contract name differs. A message written as one type
    ''' cannot be read as the other, even though the XML element names for the members match.
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="EBTMessageLogReadOnlyDatasetEntity", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class EBTMessageLogReadOnlyDatasetEntity
        Implements IExtensibleDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        <DataMember()>
        Public Property Disconnected() As Boolean
            Get
                Return m_Disconnected
            End Get
            Set(value As Boolean)
                m_Disconnected = Value
            End Set
        End Property
        Private m_Disconnected As Boolean

        ''' <summary>
        ''' Holds EBTMessageLogReadOnly elements, not EBTMessageLog elements, even though the
        ''' property name matches the writable entity's.
        ''' </summary>
        <DataMember()>
        Public Property EBTMessageLogDeletedList() As EBTMessageLogReadOnly()
            Get
                Return m_EBTMessageLogDeletedList
            End Get
            Set(value As EBTMessageLogReadOnly())
                m_EBTMessageLogDeletedList = Value
            End Set
        End Property
        Private m_EBTMessageLogDeletedList() As EBTMessageLogReadOnly

        <DataMember()>
        Public Property EBTMessageLogList() As EBTMessageLogReadOnly()
            Get
                Return m_EBTMessageLogList
            End Get
            Set(value As EBTMessageLogReadOnly())
                m_EBTMessageLogList = Value
            End Set
        End Property
        Private m_EBTMessageLogList() As EBTMessageLogReadOnly

        <DataMember()>
        Public Property SessionID() As Guid
            Get
                Return m_SessionID
            End Get
            Set(value As Guid)
                m_SessionID = Value
            End Set
        End Property
        Private m_SessionID As Guid

    End Class

    ''' <summary>
    ''' Follows the common layout of Disconnected, ServiceMessages, SessionID and one list pair,
    ''' with EBTOnlineFileSequence elements. Wire order is Disconnected,
    ''' EBTOnlineFileSequenceDeletedList, EBTOnlineFileSequenceList, ServiceMessages, SessionID.
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="EBTOnlineFileSequenceEntity", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class EBTOnlineFileSequenceEntity
        Implements IExtensibleDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        <DataMember()>
        Public Property Disconnected() As Boolean
            Get
                Return m_Disconnected
            End Get
            Set(value As Boolean)
                m_Disconnected = Value
            End Set
        End Property
        Private m_Disconnected As Boolean

        ''' <summary>
        ''' Independent of EBTOnlineFileSequenceList; nothing here reconciles the two arrays.
        ''' </summary>
        <DataMember()>
        Public Property EBTOnlineFileSequenceDeletedList() As EBTOnlineFileSequence()
            Get
                Return m_EBTOnlineFileSequenceDeletedList
            End Get
            Set(value As EBTOnlineFileSequence())
                m_EBTOnlineFileSequenceDeletedList = Value
            End Set
        End Property
        Private m_EBTOnlineFileSequenceDeletedList() As EBTOnlineFileSequence

        <DataMember()>
        Public Property EBTOnlineFileSequenceList() As EBTOnlineFileSequence()
            Get
                Return m_EBTOnlineFileSequenceList
            End Get
            Set(value As EBTOnlineFileSequence())
                m_EBTOnlineFileSequenceList = Value
            End Set
        End Property
        Private m_EBTOnlineFileSequenceList() As EBTOnlineFileSequence

        <DataMember()>
        Public Property ServiceMessages() As String()
            Get
                Return m_ServiceMessages
            End Get
            Set(value As String())
                m_ServiceMessages = Value
            End Set
        End Property
        Private m_ServiceMessages() As String

        <DataMember()>
        Public Property SessionID() As Guid
            Get
                Return m_SessionID
            End Get
            Set(value As Guid)
                m_SessionID = Value
            End Set
        End Property
        Private m_SessionID As Guid

    End Class

    ''' <summary>
    ''' Carries only plain values for one mail message and has no list pair, Disconnected flag or
    ''' ServiceMessages. Wire order is Body, FromAddress, MailServerName, SessionId, Subject,
    ''' ToAddresses, because SessionId sorts before Subject (e before u).
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="EMailMessage", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class EMailMessage
        Implements IExtensibleDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        ''' <summary>
        ''' Passed through as given, with no length, encoding or format handling in this class.
        ''' </summary>
        <DataMember()>
        Public Property Body() As String
            Get
                Return m_Body
            End Get
            Set(value As String)
                m_Body = Value
            End Set
        End Property
        Private m_Body As String

        ''' <summary>
        ''' A plain string; nothing here parses or checks it as an address.
        ''' </summary>
        <DataMember()>
        Public Property FromAddress() As String
            Get
                Return m_FromAddress
            End Get
            Set(value As String)
                m_FromAddress = Value
            End Set
        End Property
        Private m_FromAddress As String

        ''' <summary>
        ''' Stored as given; nothing here resolves or validates the name.
        ''' </summary>
        <DataMember()>
        Public Property MailServerName() As String
            Get
                Return m_MailServerName
            End Get
            Set(value As String)
                m_MailServerName = Value
            End Set
        End Property
        Private m_MailServerName As String

        ''' <summary>
        ''' Spelled SessionId with a lowercase d, so its XML element name differs from the SessionID
        ''' used by the other classes. XML names are case-sensitive, so code that maps between these
        ''' types must use each spelling as it stands.
        ''' </summary>
        <DataMember()>
        Public Property SessionId() As Guid
            Get
                Return m_SessionId
            End Get
            Set(value As Guid)
                m_SessionId = Value
            End Set
        End Property
        Private m_SessionId As Guid

        ''' <summary>
        ''' May be Nothing; no default text is supplied.
        ''' </summary>
        <DataMember()>
        Public Property Subject() As String
            Get
                Return m_Subject
            End Get
            Set(value As String)
                m_Subject = Value
            End Set
        End Property
        Private m_Subject As String

        ''' <summary>
        ''' Each element is a separate recipient string. The array may be Nothing, empty, or contain
        ''' Nothing or duplicate entries, and this class accepts all of these.
        ''' </summary>
        <DataMember()>
        Public Property ToAddresses() As String()
            Get
                Return m_ToAddresses
            End Get
            Set(value As String())
                m_ToAddresses = Value
            End Set
        End Property
        Private m_ToAddresses() As String

    End Class

    ''' <summary>
    ''' Unlike most other list-pair classes, this one has no Disconnected or ServiceMessages member.
    ''' It holds three list pairs plus EntityException and SessionID, in wire order EntityException,
    ''' FoodRuleDeletedList, FoodRuleList, ParticipantProfileDeletedList, ParticipantProfileList,
    ''' ProductCategoryDeletedList, ProductCategoryList, SessionID.
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="FoodRulesDatasetEntity", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class FoodRulesDatasetEntity
        Implements IExtensibleDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        ''' <summary>
        ''' Typed as the base Exception, so the serializer relies on Exception's own serialisation
        ''' support. An instance of a derived exception type must be known to the serializer as a
        ''' known type, or writing this member fails.
        ''' </summary>
        <DataMember()>
        Public Property EntityException() As Exception
            Get
                Return m_EntityException
            End Get
            Set(value As Exception)
                m_EntityException = Value
            End Set
        End Property
        Private m_EntityException As Exception

        ''' <summary>
        ''' The three list pairs in this class are independent of one another; nothing here ties a
        ''' FoodRule to a ParticipantProfile or ProductCategory entry.
        ''' </summary>
        <DataMember()>
        Public Property FoodRuleDeletedList() As FoodRule()
            Get
                Return m_FoodRuleDeletedList
            End Get
            Set(value As FoodRule())
                m_FoodRuleDeletedList = Value
            End Set
        End Property
        Private m_FoodRuleDeletedList() As FoodRule

        <DataMember()>
        Public Property FoodRuleList() As FoodRule()
            Get
                Return m_FoodRuleList
            End Get
            Set(value As FoodRule())
                m_FoodRuleList = Value
            End Set
        End Property
        Private m_FoodRuleList() As FoodRule

        ''' <summary>
        ''' Holds ParticipantProfile elements and is serialised between the FoodRule pair and the
        ''' ProductCategory pair by alphabetical order.
        ''' </summary>
        <DataMember()>
        Public Property ParticipantProfileDeletedList() As ParticipantProfile()
            Get
                Return m_ParticipantProfileDeletedList
            End Get
            Set(value As ParticipantProfile())
                m_ParticipantProfileDeletedList = Value
            End Set
        End Property
        Private m_ParticipantProfileDeletedList() As ParticipantProfile

        <DataMember()>
        Public Property ParticipantProfileList() As ParticipantProfile()
            Get
                Return m_ParticipantProfileList
            End Get
            Set(value As ParticipantProfile())
                m_ParticipantProfileList = Value
            End Set
        End Property
        Private m_ParticipantProfileList() As ParticipantProfile

        ''' <summary>
        ''' Holds ProductCategory elements and is independent of ProductCategoryList.
        ''' </summary>
        <DataMember()>
        Public Property ProductCategoryDeletedList() As ProductCategory()
            Get
                Return m_ProductCategoryDeletedList
            End Get
            Set(value As ProductCategory())
                m_ProductCategoryDeletedList = Value
            End Set
        End Property
        Private m_ProductCategoryDeletedList() As ProductCategory

        <DataMember()>
        Public Property ProductCategoryList() As ProductCategory()
            Get
                Return m_ProductCategoryList
            End Get
            Set(value As ProductCategory())
                m_ProductCategoryList = Value
            End Set
        End Property
        Private m_ProductCategoryList() As ProductCategory

        ''' <summary>
        ''' Last on the wire in this class, because SessionID sorts after every other member name
        ''' here.
        ''' </summary>
        <DataMember()>
        Public Property SessionID() As Guid
            Get
                Return m_SessionID
            End Get
            Set(value As Guid)
                m_SessionID = Value
            End Set
        End Property
        Private m_SessionID As Guid

    End Class

    ''' <summary>
    ''' Uses the common layout with LocalAgencySearch elements, in wire order Disconnected,
    ''' LocalAgencySearchDeletedList, LocalAgencySearchList, ServiceMessages, SessionID.
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="LocalAgencySearchResultsDatasetEntity", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class LocalAgencySearchResultsDatasetEntity
        Implements IExtensibleDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        <DataMember()>
        Public Property Disconnected() As Boolean
            Get
                Return m_Disconnected
            End Get
            Set(value As Boolean)
                m_Disconnected = Value
            End Set
        End Property
        Private m_Disconnected As Boolean

        ''' <summary>
        ''' Holds LocalAgencySearch elements, independent of LocalAgencySearchList.
        ''' </summary>
        <DataMember()>
        Public Property LocalAgencySearchDeletedList() As LocalAgencySearch()
            Get
                Return m_LocalAgencySearchDeletedList
            End Get
            Set(value As LocalAgencySearch())
                m_LocalAgencySearchDeletedList = Value
            End Set
        End Property
        Private m_LocalAgencySearchDeletedList() As LocalAgencySearch

        <DataMember()>
        Public Property LocalAgencySearchList() As LocalAgencySearch()
            Get
                Return m_LocalAgencySearchList
            End Get
            Set(value As LocalAgencySearch())
                m_LocalAgencySearchList = Value
            End Set
        End Property
        Private m_LocalAgencySearchList() As LocalAgencySearch

        <DataMember()>
        Public Property ServiceMessages() As String()
            Get
                Return m_ServiceMessages
            End Get
            Set(value As String())
                m_ServiceMessages = Value
            End Set
        End Property
        Private m_ServiceMessages() As String

        <DataMember()>
        Public Property SessionID() As Guid
            Get
                Return m_SessionID
            End Get
            Set(value As Guid)
                m_SessionID = Value
            End Set
        End Property
        Private m_SessionID As Guid

    End Class

    ''' <summary>
    ''' Carries three scalar values and no arrays, in wire order ActivationKey, AuthorizationKey,
    ''' Status. A missing string arrives as Nothing and a missing Status as 0.
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="NDTValidationResults", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class NDTValidationResults
        Implements IExtensibleDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        ''' <summary>
        ''' Stored exactly as given; nothing here checks its length or characters.
        ''' </summary>
        <DataMember()>
        Public Property ActivationKey() As String
            Get
                Return m_ActivationKey
            End Get
            Set(value As String)
                m_ActivationKey = Value
            End Set
        End Property
        Private m_ActivationKey As String

        ''' <summary>
        ''' A separate string from ActivationKey; this class never compares or derives one from the
        ''' other.
        ''' </summary>
        <DataMember()>
        Public Property AuthorizationKey() As String
            Get
                Return m_AuthorizationKey
            End Get
            Set(value As String)
                m_AuthorizationKey = Value
            End Set
        End Property
        Private m_AuthorizationKey As String

        ''' <summary>
        ''' A plain Int32 with no range check or mapping here. Any value from Int32.MinValue to
        ''' Int32.MaxValue is accepted, and 0 is also what an omitted element produces.
        ''' </summary>
        <DataMember()>
        Public Property Status() As Int32
            Get
                Return m_Status
            End Get
            Set(value As Int32)
                m_Status = Value
            End Set
        End Property
        Private m_Status As Int32

    End Class

    ''' <summary>
    ''' Uses the common layout with SignatureImage elements. The list pair sorts last, giving the
    ''' order Disconnected, ServiceMessages, SessionID, SignatureImageDeletedList,
    ''' SignatureImageList, because Se sorts before Si.
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="SignatureCaptureDataSetEntity", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class SignatureCaptureDataSetEntity
        Implements IExtensibleDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        <DataMember()>
        Public Property Disconnected() As Boolean
            Get
                Return m_Disconnected
            End Get
            Set(value As Boolean)
                m_Disconnected = Value
            End Set
        End Property
        Private m_Disconnected As Boolean

        <DataMember()>
        Public Property ServiceMessages() As String()
            Get
                Return m_ServiceMessages
            End Get
            Set(value As String())
                m_ServiceMessages = Value
            End Set
        End Property
        Private m_ServiceMessages() As String

        <DataMember()>
        Public Property SessionID() As Guid
            Get
                Return m_SessionID
            End Get
            Set(value As Guid)
                m_SessionID = Value
            End Set
        End Property
        Private m_SessionID As Guid

        ''' <summary>
        ''' Holds SignatureImage elements, independent of SignatureImageList.
        ''' </summary>
        <DataMember()>
        Public Property SignatureImageDeletedList() As SignatureImage()
            Get
                Return m_SignatureImageDeletedList
            End Get
            Set(value As SignatureImage())
                m_SignatureImageDeletedList = Value
            End Set
        End Property
        Private m_SignatureImageDeletedList() As SignatureImage

        <DataMember()>
        Public Property SignatureImageList() As SignatureImage()
            Get
                Return m_SignatureImageList
            End Get
            Set(value As SignatureImage())
                m_SignatureImageList = Value
            End Set
        End Property
        Private m_SignatureImageList() As SignatureImage

    End Class

    ''' <summary>
    ''' Uses the common layout with SyncGroup elements, spelled Sync while the class is spelled
    ''' Synch. Wire order is Disconnected, ServiceMessages, SessionID, SyncGroupDeletedList,
    ''' SyncGroupList.
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="SynchAdminDatasetEntity", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class SynchAdminDatasetEntity
        Implements IExtensibleDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        <DataMember()>
        Public Property Disconnected() As Boolean
            Get
                Return m_Disconnected
            End Get
            Set(value As Boolean)
                m_Disconnected = Value
            End Set
        End Property
        Private m_Disconnected As Boolean

        <DataMember()>
        Public Property ServiceMessages() As String()
            Get
                Return m_ServiceMessages
            End Get
            Set(value As String())
                m_ServiceMessages = Value
            End Set
        End Property
        Private m_ServiceMessages() As String

        <DataMember()>
        Public Property SessionID() As Guid
            Get
                Return m_SessionID
            End Get
            Set(value As Guid)
                m_SessionID = Value
            End Set
        End Property
        Private m_SessionID As Guid

        ''' <summary>
        ''' Element names follow the property names as written, so any mapping code must use
        ''' SyncGroup here and not Synch.
        ''' </summary>
        <DataMember()>
        Public Property SyncGroupDeletedList() As SyncGroup()
            Get
                Return m_SyncGroupDeletedList
            End Get
            Set(value As SyncGroup())
                m_SyncGroupDeletedList = Value
            End Set
        End Property
        Private m_SyncGroupDeletedList() As SyncGroup

        <DataMember()>
        Public Property SyncGroupList() As SyncGroup()
            Get
                Return m_SyncGroupList
            End Get
            Set(value As SyncGroup())
                m_SyncGroupList = Value
            End Set
        End Property
        Private m_SyncGroupList() As SyncGroup

    End Class

    ''' <summary>
    ''' Holds two independent list pairs, OpenClinic and SynchLogResult, in wire order Disconnected,
    ''' OpenClinicDeletedList, OpenClinicList, ServiceMessages, SessionID,
    ''' SynchLogResultDeletedList, SynchLogResultList. SessionID sorts before SynchLogResult because
    ''' e sorts before y.
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="SynchLogResultDatasetEntity", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class SynchLogResultDatasetEntity
        Implements IExtensibleDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        <DataMember()>
        Public Property Disconnected() As Boolean
            Get
                Return m_Disconnected
            End Get
            Set(value As Boolean)
                m_Disconnected = Value
            End Set
        End Property
        Private m_Disconnected As Boolean

        ''' <summary>
        ''' Holds OpenClinic elements; nothing in this class relates them to the SynchLogResult
        ''' arrays.
        ''' </summary>
        <DataMember()>
        Public Property OpenClinicDeletedList() As OpenClinic()
            Get
                Return m_OpenClinicDeletedList
            End Get
            Set(value As OpenClinic())
                m_OpenClinicDeletedList = Value
            End Set
        End Property
        Private m_OpenClinicDeletedList() As OpenClinic

        <DataMember()>
        Public Property OpenClinicList() As OpenClinic()
            Get
                Return m_OpenClinicList
            End Get
            Set(value As OpenClinic())
                m_OpenClinicList = Value
            End Set
        End Property
        Private m_OpenClinicList() As OpenClinic

        <DataMember()>
        Public Property ServiceMessages() As String()
            Get
                Return m_ServiceMessages
            End Get
            Set(value As String())
                m_ServiceMessages = Value
            End Set
        End Property
        Private m_ServiceMessages() As String

        <DataMember()>
        Public Property SessionID() As Guid
            Get
                Return m_SessionID
            End Get
            Set(value As Guid)
                m_SessionID = Value
            End Set
        End Property
        Private m_SessionID As Guid

        ''' <summary>
        ''' Holds SynchLogResult elements, independent of SynchLogResultList and of both OpenClinic
        ''' arrays.
        ''' </summary>
        <DataMember()>
        Public Property SynchLogResultDeletedList() As SynchLogResult()
            Get
                Return m_SynchLogResultDeletedList
            End Get
            Set(value As SynchLogResult())
                m_SynchLogResultDeletedList = Value
            End Set
        End Property
        Private m_SynchLogResultDeletedList() As SynchLogResult

        <DataMember()>
        Public Property SynchLogResultList() As SynchLogResult()
            Get
                Return m_SynchLogResultList
            End Get
            Set(value As SynchLogResult())
                m_SynchLogResultList = Value
            End Set
        End Property
        Private m_SynchLogResultList() As SynchLogResult

    End Class

    ''' <summary>
    ''' Uses the common layout with LaptopDiffgram elements, in wire order Disconnected,
    ''' LaptopDiffgramDeletedList, LaptopDiffgramList, ServiceMessages, SessionID.
    ''' </summary>
    <DebuggerStepThrough(), GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="UnappliedDeltaDatasetEntity", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class UnappliedDeltaDatasetEntity
        Implements IExtensibleDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return m_ExtensionData
            End Get
            Set(value As ExtensionDataObject)
                m_ExtensionData = value
            End Set
        End Property
        Private m_ExtensionData As ExtensionDataObject

        <DataMember()>
        Public Property Disconnected() As Boolean
            Get
                Return m_Disconnected
            End Get
            Set(value As Boolean)
                m_Disconnected = Value
            End Set
        End Property
        Private m_Disconnected As Boolean

        ''' <summary>
        ''' Holds LaptopDiffgram elements; this class does not read or check their contents.
        ''' </summary>
        <DataMember()>
        Public Property LaptopDiffgramDeletedList() As LaptopDiffgram()
            Get
                Return m_LaptopDiffgramDeletedList
            End Get
            Set(value As LaptopDiffgram())
                m_LaptopDiffgramDeletedList = Value
            End Set
        End Property
        Private m_LaptopDiffgramDeletedList() As LaptopDiffgram

        <DataMember()>
        Public Property LaptopDiffgramList() As LaptopDiffgram()
            Get
                Return m_LaptopDiffgramList
            End Get
            Set(value As LaptopDiffgram())
                m_LaptopDiffgramList = Value
            End Set
        End Property
        Private m_LaptopDiffgramList() As LaptopDiffgram

        ''' <summary>
        ''' As in the other classes, this may be Nothing, and nothing here limits how many messages
        ''' it holds.
        ''' </summary>
        <DataMember()>
        Public Property ServiceMessages() As String()
            Get
                Return m_ServiceMessages
            End Get
            Set(value As String())
                m_ServiceMessages = Value
            End Set
        End Property
        Private m_ServiceMessages() As String

        <DataMember()>
        Public Property SessionID() As Guid
            Get
                Return m_SessionID
            End Get
            Set(value As Guid)
                m_SessionID = Value
            End Set
        End Property
        Private m_SessionID As Guid

    End Class

End Namespace
