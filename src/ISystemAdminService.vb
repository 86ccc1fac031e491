' Declares the client-side WCF contract for the system administration service, with one
' request-reply operation per method. A proxy built on this interface, for example through
' ChannelFactory(Of ISystemAdminService) or a ClientBase subclass, turns each call into a SOAP
' message. The message's Action header is the method's Action string, and its body wraps the
' arguments in an element named after the method. The reply is matched by its ReplyAction and
' deserialized into the declared return type. Most operations take a session Guid first, while
' most save operations take only an entity, or an id and an entity. The contract keeps no state
' and sets no required order of calls.
Imports System.ServiceModel
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects

''' <summary>
''' ConfigurationName makes client configuration find this contract by the fixed name
''' ISystemAdminService rather than by its CLR name, so a client endpoint element must name the
''' contract exactly that way. No Namespace is given, so the contract uses the default WCF
''' namespace, which is the prefix every Action string below begins with. WCF rejects two operations
''' with the same name in one contract, so a VB overload of any method here would need its own
''' distinct OperationContract Name.
''' </summary>
<ServiceContract(ConfigurationName:="ISystemAdminService"),
 System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
Public Interface ISystemAdminService

    ''' <summary>
    ''' Every operation declares this same fault. A TALMEBEXServiceException from the service
    ''' reaches the caller as FaultException(Of TALMEBEXServiceException), but only while Name and
    ''' Namespace match the service's data contract for that type. The Namespace is the default data
    ''' contract namespace built from the CLR namespace TALMEBEX.Services.Base.BusinessObjects.
    ''' Moving the type to another namespace on either side stops the typed fault from matching.
    ''' Other failures arrive as a plain FaultException or a communication error.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetAllStates", ReplyAction:="http://tempuri.org/ISystemAdminService/GetAllStatesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetAllStatesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetAllStates(ByVal sessionId As Guid) As AdminUtilityDatasetEntity

    ''' <summary>
    ''' Takes only the session Guid. A Guid always travels as its canonical text, so Guid.Empty is
    ''' sent as an ordinary value rather than as a missing one.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetPeerGroups", ReplyAction:="http://tempuri.org/ISystemAdminService/GetPeerGroupsResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetPeerGroupsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetPeerGroups(ByVal sessionId As Guid) As PeerGroupReadOnlyDatasetEntity

    ''' <summary>
    ''' The two Guids are sent as child elements named sessionId and id inside the GetUser wrapper
    ''' element. Parameter names are wire names, so renaming either one here changes the message,
    ''' and the service no longer reads it as that argument.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetUser", ReplyAction:="http://tempuri.org/ISystemAdminService/GetUserResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetUserTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetUser(ByVal sessionId As Guid, ByVal id As Guid) As UserDatasetEntity

    ''' <summary>
    ''' Takes an id Guid and the user entity, and unlike the reads it takes no sessionId. The entity
    ''' is serialized into the request, and the reply is deserialized into a new UserDatasetEntity.
    ''' The object passed in is therefore never updated by the call, and callers must use the
    ''' returned instance to see the service's result.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveUser", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveUserResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveUserTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveUser(ByVal id As Guid, ByVal entity As UserDatasetEntity) As UserDatasetEntity

    ''' <summary>
    ''' userID is a String, so Nothing and an empty string are sent differently: Nothing as a nil
    ''' element and an empty string as an empty one. Callers should not treat the two as
    ''' interchangeable.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetActiveSessionReadOnly", ReplyAction:="http://tempuri.org/ISystemAdminService/GetActiveSessionReadOnlyResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetActiveSessionReadOnlyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetActiveSessionReadOnly(ByVal sessionId As Guid, ByVal userID As String) As ActiveSessionReadOnlyDatasetEntity

    ''' <summary>
    ''' Takes the same arguments as the read-only variant above, but returns
    ''' ActiveSessionDatasetEntity. That is the type SaveActiveSession takes and returns, so it is
    ''' the result that can be edited and sent back.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetActiveSession", ReplyAction:="http://tempuri.org/ISystemAdminService/GetActiveSessionResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetActiveSessionTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetActiveSession(ByVal sessionId As Guid, ByVal userID As String) As ActiveSessionDatasetEntity

    ''' <summary>
    ''' Each Nullable(Of T) filter left as Nothing is sent as a nil element, distinct from 0 or
    ''' Guid.Empty. For example, clinicId = Nothing and clinicId = Guid.Empty produce different
    ''' messages. The String filters userId, computerName and dbSource likewise keep Nothing apart
    ''' from an empty string.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SearchErrorLogs", ReplyAction:="http://tempuri.org/ISystemAdminService/SearchErrorLogsResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SearchErrorLogsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SearchErrorLogs(ByVal sessionId As Guid, ByVal groupingId As Nullable(Of Integer), ByVal userId As String, _
                 ByVal clinicId As Nullable(Of Guid), ByVal startDate As Nullable(Of Date), _
                 ByVal endDate As Nullable(Of Date), ByVal computerName As String, _
                 ByVal dbSource As String) As ErrorLogSearchResultsDatasetEntity

    ''' <summary>
    ''' Returns the error as a raw Byte array, which is carried base64-encoded in the reply. The
    ''' array counts against the client binding's maximum received message size and its array-length
    ''' reader quota, so a large entry can fail on the client even after the service has answered.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetTheError", ReplyAction:="http://tempuri.org/ISystemAdminService/GetTheErrorResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetTheErrorTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetTheError(ByVal sessionId As Guid, ByVal errorId As Integer) As Byte()

    ''' <summary>
    ''' Three String filters and a nullable agency number. It returns
    ''' UserSearchResultsDatasetEntity, a different type from the UserDatasetEntity that GetUser,
    ''' GetNewUser and SaveUser exchange, so a search result cannot be passed to SaveUser directly.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SearchStaffPersons", ReplyAction:="http://tempuri.org/ISystemAdminService/SearchStaffPersonsResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SearchStaffPersonsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SearchStaffPersons(ByVal sessionId As Guid, ByVal userId As String, ByVal firstName As String, ByVal lastName As String, ByVal localAgencyId As Nullable(Of Integer)) As UserSearchResultsDatasetEntity

    ''' <summary>
    ''' Its fault Action ends in MPSCServiceExceptionFault rather than the
    ''' TALMEBEXServiceExceptionFault form that most operations use. The client matches an incoming
    ''' typed fault against this exact text, so any edit must copy the value the service sends
    ''' rather than the neighbouring pattern.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetFIForwardFacingID", ReplyAction:="http://tempuri.org/ISystemAdminService/GetFIForwardFacingIDResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetFIForwardFacingIDMPSCServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetFIForwardFacingID(ByVal sessionId As Guid) As ForwardFacingIDDatasetEntity

    ''' <summary>
    ''' numRequested is a Byte, so one call can ask for 0 to 255. Converting a larger Integer such
    ''' as 300 to Byte throws OverflowException on the client before any message is sent, unless
    ''' overflow checks are turned off. The reply is a single Integer.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetFINumber", ReplyAction:="http://tempuri.org/ISystemAdminService/GetFINumberResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetFINumberTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetFINumber(ByVal sessionId As Guid, ByVal numRequested As Byte) As Integer

    ''' <summary>
    ''' This is one of four operations that return ForwardFacingIDDatasetEntity, and all four carry
    ''' the MPSCServiceExceptionFault form of fault Action. Its fault Action string must stay equal
    ''' to the service's value for typed faults to arrive as FaultException(Of
    ''' TALMEBEXServiceException).
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetFamilyForwardFacingID", ReplyAction:="http://tempuri.org/ISystemAdminService/GetFamilyForwardFacingIDResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetFamilyForwardFacingIDMPSCServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetFamilyForwardFacingID(ByVal sessionId As Guid) As ForwardFacingIDDatasetEntity

    ''' <summary>
    ''' Like its three siblings, it takes only the session Guid. The kind of forward-facing ID
    ''' returned is chosen by which operation is called, not by any argument, because all four share
    ''' the same parameters and return type.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetMemberForwardFacingID", ReplyAction:="http://tempuri.org/ISystemAdminService/GetMemberForwardFacingIDResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetMemberForwardFacingIDMPSCServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetMemberForwardFacingID(ByVal sessionId As Guid) As ForwardFacingIDDatasetEntity

    ''' <summary>
    ''' The fourth operation returning ForwardFacingIDDatasetEntity. Its fault Action follows the
    ''' same MPSCServiceExceptionFault form as its three siblings, not the form used elsewhere in
    ''' this contract.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetErrorForwardFacingID", ReplyAction:="http://tempuri.org/ISystemAdminService/GetErrorForwardFacingIDResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetErrorForwardFacingIDMPSCServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetErrorForwardFacingID(ByVal sessionId As Guid) As ForwardFacingIDDatasetEntity

    ''' <summary>
    ''' Returns the editable BroadcastMessageDatasetEntity, the same type SaveBroadcastMessage takes
    ''' and returns. DisplayBroadCastMessage returns a separate read-only type that cannot be sent
    ''' to the save operation.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetBroadcastMessage", ReplyAction:="http://tempuri.org/ISystemAdminService/GetBroadcastMessageResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetBroadcastMessageTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetBroadcastMessage(ByVal sessionId As Guid) As BroadcastMessageDatasetEntity

    ''' <summary>
    ''' The capital C in BroadCast appears both in the Action strings and in the method name, which
    ''' names the body wrapper element. Changing the spelling on only one side of the connection
    ''' breaks the call.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/DisplayBroadCastMessage", ReplyAction:="http://tempuri.org/ISystemAdminService/DisplayBroadCastMessageResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/DisplayBroadCastMessageTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function DisplayBroadCastMessage(ByVal sessionId As Guid) As BroadcastMessageReadOnlyDatasetEntity

    ''' <summary>
    ''' Takes the session Guid and an id Guid, and returns ClinicsDatasetEntity. SaveClinics takes
    ''' that same type together with an id, so the result can be edited and sent back.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetClinics", ReplyAction:="http://tempuri.org/ISystemAdminService/GetClinicsResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetClinicsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetClinics(ByVal sessionId As Guid, ByVal id As Guid) As ClinicsDatasetEntity

    ''' <summary>
    ''' Returns the same ClinicsDatasetEntity type as GetClinics but takes no id argument. By type,
    ''' its result can be passed to SaveClinics just like one from GetClinics.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetNewClinics", ReplyAction:="http://tempuri.org/ISystemAdminService/GetNewClinicsResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetNewClinicsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetNewClinics(ByVal sessionId As Guid) As ClinicsDatasetEntity

    ''' <summary>
    ''' clinicId is Nullable(Of Integer), but localAgencyId is Nullable(Of Short), which only holds
    ''' -32768 to 32767. A larger agency number, such as 40000 held in an Integer, overflows when
    ''' converted on the client. Nothing for either filter is sent as nil.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SearchClinic", ReplyAction:="http://tempuri.org/ISystemAdminService/SearchClinicResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SearchClinicTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SearchClinic(ByVal sessionId As Guid, ByVal clinicId As Nullable(Of Integer), ByVal clinicName As String, _
                ByVal localAgencyId As Nullable(Of Short), ByVal status As String) As ClinicSearchResultsDatasetEntity

    ''' <summary>
    ''' The read is named GetCacheConfigs in the plural, while the matching save is SaveCacheConfig
    ''' in the singular. The names are wire names, so callers and any edits must keep each exact
    ''' spelling.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetCacheConfigs", ReplyAction:="http://tempuri.org/ISystemAdminService/GetCacheConfigsResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetCacheConfigsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetCacheConfigs(ByVal sessionId As Guid) As CacheConfigDatasetEntity

    ''' <summary>
    ''' Returns ErrorMessagesDatasetEntity, the type SaveErrorMessages takes and returns. This is
    ''' separate from GetTheError and SearchErrorLogs, which return other types.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetErrorMessages", ReplyAction:="http://tempuri.org/ISystemAdminService/GetErrorMessagesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetErrorMessagesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetErrorMessages(ByVal sessionId As Guid) As ErrorMessagesDatasetEntity

    ''' <summary>
    ''' Returns ListManagementDatasetEntity, the same type SaveListManagement takes and returns, and
    ''' takes only the session Guid.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetListManagement", ReplyAction:="http://tempuri.org/ISystemAdminService/GetListManagementResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetListManagementTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetListManagement(ByVal sessionId As Guid) As ListManagementDatasetEntity

    ''' <summary>
    ''' Takes an id Guid and returns LocalAgenciesEntity. Five operations share that type: this one,
    ''' GetNewLocalAgency, GetLocalAgencies, SaveLocalAgency and SaveLocalAgencies.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetLocalAgency", ReplyAction:="http://tempuri.org/ISystemAdminService/GetLocalAgencyResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetLocalAgencyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetLocalAgency(ByVal sessionId As Guid, ByVal id As Guid) As LocalAgenciesEntity

    ''' <summary>
    ''' Returns the same LocalAgenciesEntity type as GetLocalAgency but takes no id. By type, its
    ''' result can go to either SaveLocalAgency or SaveLocalAgencies.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetNewLocalAgency", ReplyAction:="http://tempuri.org/ISystemAdminService/GetNewLocalAgencyResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetNewLocalAgencyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetNewLocalAgency(ByVal sessionId As Guid) As LocalAgenciesEntity

    ''' <summary>
    ''' Takes only the session Guid and returns LocalAgenciesEntity. SaveLocalAgencies takes that
    ''' type without an id, whereas SaveLocalAgency also needs an id Guid.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetLocalAgencies", ReplyAction:="http://tempuri.org/ISystemAdminService/GetLocalAgenciesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetLocalAgenciesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetLocalAgencies(ByVal sessionId As Guid) As LocalAgenciesEntity

    ''' <summary>
    ''' businessArea is a String filter, so Nothing and an empty string travel differently. The
    ''' read-only MessagesReadOnlyDatasetEntity it returns is not the MessagesEntity that
    ''' GetMessages and SaveMessages exchange.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetSystemMessages", ReplyAction:="http://tempuri.org/ISystemAdminService/GetSystemMessagesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetSystemMessagesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSystemMessages(ByVal sessionId As Guid, ByVal businessArea As String) As MessagesReadOnlyDatasetEntity

    ''' <summary>
    ''' Returns MessagesEntity, the editable type that SaveMessages takes and returns, and takes
    ''' only the session Guid.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetMessages", ReplyAction:="http://tempuri.org/ISystemAdminService/GetMessagesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetMessagesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetMessages(ByVal sessionId As Guid) As MessagesEntity

    ''' <summary>
    ''' Returns SecurityDatasetEntity, the type SaveSecurity takes and returns, and takes only the
    ''' session Guid.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetSecurity", ReplyAction:="http://tempuri.org/ISystemAdminService/GetSecurityResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetSecurityTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSecurity(ByVal sessionId As Guid) As SecurityDatasetEntity

    ''' <summary>
    ''' Returns SystemParametersEntity, the type SaveSystemParameters takes and returns, and takes
    ''' only the session Guid.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetSystemParameters", ReplyAction:="http://tempuri.org/ISystemAdminService/GetSystemParametersResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetSystemParametersTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSystemParameters(ByVal sessionId As Guid) As SystemParametersEntity

    ''' <summary>
    ''' Returns UIImagesDatasetEntity, the type SaveUIImages takes and returns. The whole reply must
    ''' fit within the client binding's maximum received message size.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetUIImages", ReplyAction:="http://tempuri.org/ISystemAdminService/GetUIImagesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetUIImagesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetUIImages(ByVal sessionId As Guid) As UIImagesDatasetEntity

    ''' <summary>
    ''' Returns UITemplatesDatasetEntity, the type SaveUITemplates takes and returns, and takes only
    ''' the session Guid.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetUITemplates", ReplyAction:="http://tempuri.org/ISystemAdminService/GetUITemplatesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetUITemplatesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetUITemplates(ByVal sessionId As Guid) As UITemplatesDatasetEntity

    ''' <summary>
    ''' zipCode is an Integer, so leading zeros are not carried. A code written as 01234 is sent as
    ''' 1234, and a caller parsing text must not expect the zeros to come back.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetZipCodeLookUp", ReplyAction:="http://tempuri.org/ISystemAdminService/GetZipCodeLookUpResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetZipCodeLookUpTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetZipCodeLookUp(ByVal sessionId As Guid, ByVal zipCode As Integer) As ZipCodeLookUpDatasetEntity

    ''' <summary>
    ''' Takes the session Guid and a userID String, where Nothing is sent as nil and an empty string
    ''' as an empty element. It returns LoginDatasetEntity.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetLogin", ReplyAction:="http://tempuri.org/ISystemAdminService/GetLoginResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetLoginTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetLogin(ByVal sessionId As Guid, ByVal userID As String) As LoginDatasetEntity

    ''' <summary>
    ''' The read is named GetFoodRule in the singular and returns FoodRulesDatasetEntity, the type
    ''' SaveFoodRule takes and returns.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetFoodRule", ReplyAction:="http://tempuri.org/ISystemAdminService/GetFoodRuleResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetFoodRuleTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetFoodRule(ByVal sessionId As Guid) As FoodRulesDatasetEntity

    ''' <summary>
    ''' Returns the same UserDatasetEntity type as GetUser but takes no id. The whole result arrives
    ''' in one reply, so it must fit within the client binding's maximum received message size.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetAllUsers", ReplyAction:="http://tempuri.org/ISystemAdminService/GetAllUsersResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetAllUsersTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetAllUsers(ByVal sessionId As Guid) As UserDatasetEntity

    ''' <summary>
    ''' Returns AuthorizationKeysDataSetEntity, with DataSet capitalised in the type name.
    ''' GetAllAuthorizationKeys, despite its similar name, returns only an Integer.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetAuthorizationKeys", ReplyAction:="http://tempuri.org/ISystemAdminService/GetAuthorizationKeysResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetAuthorizationKeysTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetAuthorizationKeys(ByVal sessionId As Guid) As AuthorizationKeysDataSetEntity

    ''' <summary>
    ''' Returns SynchAdminDatasetEntity, the type SaveSynchAdmin takes and returns, and takes only
    ''' the session Guid.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetSynchAdmin", ReplyAction:="http://tempuri.org/ISystemAdminService/GetSynchAdminResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetSynchAdminTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSynchAdmin(ByVal sessionId As Guid) As SynchAdminDatasetEntity

    ''' <summary>
    ''' The entity comes first and userID second, and there is no sessionId. This is the reverse of
    ''' GetActiveSession, which takes sessionId and then userID, so callers moving between the two
    ''' must not carry the argument order across.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveActiveSession", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveActiveSessionResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveActiveSessionTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveActiveSession(ByVal entity As ActiveSessionDatasetEntity, ByVal userID As String) As ActiveSessionDatasetEntity

    ''' <summary>
    ''' Takes only the entity, with no session or id argument. The reply is a new deserialized
    ''' instance, and the object passed in is left unchanged.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveBroadcastMessage", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveBroadcastMessageResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveBroadcastMessageTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveBroadcastMessage(ByVal entity As BroadcastMessageDatasetEntity) As BroadcastMessageDatasetEntity

    ''' <summary>
    ''' Takes only the entity and returns a new deserialized CacheConfigDatasetEntity. Note the
    ''' singular name, against the plural GetCacheConfigs.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveCacheConfig", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveCacheConfigResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveCacheConfigTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveCacheConfig(ByVal entity As CacheConfigDatasetEntity) As CacheConfigDatasetEntity

    ''' <summary>
    ''' The id Guid comes before the entity, the same order as SaveUser and SaveLocalAgency. Neither
    ''' argument is a session Guid.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveClinics", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveClinicsResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveClinicsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveClinics(ByVal id As Guid, ByVal entity As ClinicsDatasetEntity) As ClinicsDatasetEntity

    ''' <summary>
    ''' Takes only the entity and returns a new deserialized ErrorMessagesDatasetEntity. The
    ''' instance passed in is not changed by the call.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveErrorMessages", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveErrorMessagesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveErrorMessagesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveErrorMessages(ByVal entity As ErrorMessagesDatasetEntity) As ErrorMessagesDatasetEntity

    ''' <summary>
    ''' Takes only the entity and returns a new deserialized ListManagementDatasetEntity, which the
    ''' caller should use in place of the one it sent.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveListManagement", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveListManagementResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveListManagementTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveListManagement(ByVal entity As ListManagementDatasetEntity) As ListManagementDatasetEntity

    ''' <summary>
    ''' Takes an id Guid and the entity, while SaveLocalAgencies takes the same entity type without
    ''' an id. Both return LocalAgenciesEntity, so the two can only be told apart by which operation
    ''' is called.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveLocalAgency", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveLocalAgencyResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveLocalAgencyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveLocalAgency(ByVal id As Guid, ByVal entity As LocalAgenciesEntity) As LocalAgenciesEntity

    ''' <summary>
    ''' Takes only the entity and returns a new deserialized SynchAdminDatasetEntity.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveSynchAdmin", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveSynchAdminResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveSynchAdminTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveSynchAdmin(ByVal entity As SynchAdminDatasetEntity) As SynchAdminDatasetEntity

    ''' <summary>
    ''' The id-less counterpart of SaveLocalAgency, taking and returning LocalAgenciesEntity.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveLocalAgencies", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveLocalAgenciesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveLocalAgenciesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveLocalAgencies(ByVal entity As LocalAgenciesEntity) As LocalAgenciesEntity

    ''' <summary>
    ''' Takes and returns MessagesEntity. It accepts no MessagesReadOnlyDatasetEntity, so data from
    ''' GetSystemMessages cannot be saved through it.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveMessages", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveMessagesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveMessagesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveMessages(ByVal entity As MessagesEntity) As MessagesEntity

    ''' <summary>
    ''' Takes only the entity and returns a new deserialized SecurityDatasetEntity.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveSecurity", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveSecurityResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveSecurityTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveSecurity(ByVal entity As SecurityDatasetEntity) As SecurityDatasetEntity

    ''' <summary>
    ''' Takes only the entity and returns a new deserialized SystemParametersEntity.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveSystemParameters", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveSystemParametersResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveSystemParametersTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveSystemParameters(ByVal entity As SystemParametersEntity) As SystemParametersEntity

    ''' <summary>
    ''' Takes only the entity, so the request must fit within the service binding's size limits,
    ''' just as the GetUIImages reply must fit the client's.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveUIImages", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveUIImagesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveUIImagesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveUIImages(ByVal entity As UIImagesDatasetEntity) As UIImagesDatasetEntity

    ''' <summary>
    ''' Takes only the entity and returns a new deserialized UITemplatesDatasetEntity.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveUITemplates", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveUITemplatesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveUITemplatesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveUITemplates(ByVal entity As UITemplatesDatasetEntity) As UITemplatesDatasetEntity

    ''' <summary>
    ''' Takes and returns FoodRulesDatasetEntity. The name is singular, matching GetFoodRule.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveFoodRule", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveFoodRuleResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveFoodRuleTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveFoodRule(ByVal entity As FoodRulesDatasetEntity) As FoodRulesDatasetEntity

    ''' <summary>
    ''' The name comes before the id here, while SearchClinic puts the id first. Using named
    ''' arguments avoids carrying one order over to the other. agencyId is Nullable(Of Short), so
    ''' values above 32767 overflow when converted on the client.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SearchLocalAgency", ReplyAction:="http://tempuri.org/ISystemAdminService/SearchLocalAgencyResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SearchLocalAgencyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SearchLocalAgency(ByVal sessionId As Guid, ByVal agencyName As String, ByVal agencyId As Nullable(Of Short), ByVal status As String) As LocalAgencySearchResultsDatasetEntity

    ''' <summary>
    ''' Returns UserDatasetEntity without taking an id, the same type SaveUser accepts along with an
    ''' id Guid.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetNewUser", ReplyAction:="http://tempuri.org/ISystemAdminService/GetNewUserResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetNewUserTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetNewUser(ByVal sessionId As Guid) As UserDatasetEntity

    ''' <summary>
    ''' clinicFFID comes before agencyFFID and both are nullable here. GetNDTAuthorizationKey takes
    ''' them in the opposite order as plain Integers. Swapped positional arguments still compile in
    ''' both cases, so named arguments are the reliable guard.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetAuthorizationKeyMessage", ReplyAction:="http://tempuri.org/ISystemAdminService/GetAuthorizationKeyMessageResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetAuthorizationKeyMessageTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetAuthorizationKeyMessage(ByVal sessionId As Guid, ByVal clinicFFID As Nullable(Of Integer), ByVal agencyFFID As Nullable(Of Integer)) As String

    ''' <summary>
    ''' agencyFFID comes before clinicFFID, and both are non-nullable Integers. A value the caller
    ''' never set is sent as 0 rather than as nil, so the service cannot tell it apart from a real
    ''' 0.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetNDTAuthorizationKey", ReplyAction:="http://tempuri.org/ISystemAdminService/GetNDTAuthorizationKeyResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetNDTAuthorizationKeyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetNDTAuthorizationKey(ByVal sessionId As Guid, ByVal agencyFFID As Integer, ByVal clinicFFID As Integer) As String

    ''' <summary>
    ''' Takes a benefitFamilyID Guid in addition to the session, and returns the same
    ''' SignatureCaptureDataSetEntity type as GetSignatureCapture.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetSignatureCaptureByBenefitFamily", ReplyAction:="http://tempuri.org/ISystemAdminService/GetSignatureCaptureByBenefitFamilyResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetSignatureCaptureByBenefitFamilyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSignatureCaptureByBenefitFamily(ByVal sessionId As Guid, ByVal benefitFamilyID As Guid) As SignatureCaptureDataSetEntity

    ''' <summary>
    ''' Takes only the session Guid and returns SignatureCaptureDataSetEntity, the type
    ''' SaveSignatureCapture takes and returns.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetSignatureCapture", ReplyAction:="http://tempuri.org/ISystemAdminService/GetSignatureCaptureResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetSignatureCaptureTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSignatureCapture(ByVal sessionId As Guid) As SignatureCaptureDataSetEntity

    ''' <summary>
    ''' Takes only the entity, with no session argument, and returns a new deserialized
    ''' SignatureCaptureDataSetEntity.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveSignatureCapture", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveSignatureCaptureResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveSignatureCaptureTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveSignatureCapture(ByVal entity As SignatureCaptureDataSetEntity) As SignatureCaptureDataSetEntity

    ''' <summary>
    ''' Takes only the SALaptopDiffgram delta, with no session. The Boolean reply and a fault are
    ''' separate outcomes: False arrives as a normal return, while a failure raises FaultException
    ''' on the client, so callers must handle both.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveDisconnectedDiffgram", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveDisconnectedDiffgramResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveDisconnectedDiffgramTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveDisconnectedDiffgram(ByVal delta As SALaptopDiffgram) As Boolean

    ''' <summary>
    ''' Takes only the EMailMessage and returns a Boolean. As with SaveDisconnectedDiffgram, a False
    ''' reply and a thrown fault or communication exception are distinct results that need separate
    ''' handling.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SendEmail", ReplyAction:="http://tempuri.org/ISystemAdminService/SendEmailResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SendEmailTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SendEmail(ByVal emailMessage As EMailMessage) As Boolean

    ''' <summary>
    ''' This is a Sub without IsOneWay, so it is still a request-reply call. The client waits for an
    ''' empty reply, and a TALMEBEXServiceException comes back as a fault. WCF rejects fault
    ''' contracts on one-way operations, so marking it one-way would also require dropping the
    ''' FaultContract.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/TransferClinicFamilies", ReplyAction:="http://tempuri.org/ISystemAdminService/TransferClinicFamiliesResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/TransferClinicFamiliesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Sub TransferClinicFamilies(ByVal sessionId As Guid, ByVal oldClinicId As Guid, ByVal newClinicId As Guid, ByVal stfpID As Guid)

    ''' <summary>
    ''' This is the only operation with no parameters at all, so its request body is an empty
    ''' GetMyRunner wrapper element and it can be called without any session value.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetMyRunner", ReplyAction:="http://tempuri.org/ISystemAdminService/GetMyRunnerResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetMyRunnerTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetMyRunner() As String

    ''' <summary>
    ''' agencyID and clinicID are Short here, unlike the Integer FFIDs in the authorization-key
    ''' operations, so values above 32767 overflow when converted on the client. The
    ''' NDTValidationResults it returns is also what SetDisconnectedOrNDTServer returns.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/PerformNDTValidationChecks", ReplyAction:="http://tempuri.org/ISystemAdminService/PerformNDTValidationChecksResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/PerformNDTValidationChecksTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function PerformNDTValidationChecks(ByVal sessionId As Guid, ByVal agencyID As Short, ByVal clinicID As Short, ByVal isNDT As Boolean) As NDTValidationResults

    ''' <summary>
    ''' Seven positional arguments include two adjacent Booleans, isActive and isNDT, and two
    ''' Strings, schedOffset and computername. Swapping either pair still compiles silently, so
    ''' calls should use named arguments. The result type is shared with PerformNDTValidationChecks.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SetDisconnectedOrNDTServer", ReplyAction:="http://tempuri.org/ISystemAdminService/SetDisconnectedOrNDTServerResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SetDisconnectedOrNDTServerTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SetDisconnectedOrNDTServer(ByVal sessionId As Guid, ByVal agencyID As Short, ByVal clinicID As Short, ByVal isActive As Boolean, ByVal isNDT As Boolean, ByVal schedOffset As String, ByVal computername As String) As NDTValidationResults

    ''' <summary>
    ''' Returns a single Integer rather than an entity, unlike GetAuthorizationKeys, so no key data
    ''' comes back through this call.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetAllAuthorizationKeys", ReplyAction:="http://tempuri.org/ISystemAdminService/GetAllAuthorizationKeysResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetAllAuthorizationKeysTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetAllAuthorizationKeys(ByVal sessionId As Guid) As Integer

    ''' <summary>
    ''' fromDt and toDt are non-nullable, so an unset Date is sent as the default Date value rather
    ''' than omitted. The serializer also carries each Date's Kind: Utc with a Z suffix, Local with
    ''' an offset, and Unspecified with neither. The same clock time can therefore be read
    ''' differently by the service depending on its Kind.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/RefreshSyncList", ReplyAction:="http://tempuri.org/ISystemAdminService/RefreshSyncListResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/RefreshSyncListTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function RefreshSyncList(ByVal sessionId As Guid, ByVal fromDt As Date, ByVal toDt As Date) As Integer

    ''' <summary>
    ''' syncID is a String here and not a Guid. The two Boolean flags sit next to each other, so
    ''' passing them in swapped order compiles silently. The reply is only an Integer.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetSyncLogDetailsAndErrors", ReplyAction:="http://tempuri.org/ISystemAdminService/GetSyncLogDetailsAndErrorsResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetSyncLogDetailsAndErrorsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSyncLogDetailsAndErrors(ByVal sessionId As Guid, ByVal syncID As String, ByVal getEvents As Boolean, ByVal getErrors As Boolean) As Integer

    ''' <summary>
    ''' Date and time come as separate Nullable(Of Date) values, each a full Date on the wire. Each
    ''' one left as Nothing is sent as nil, independently of the others, so a date can be given
    ''' without its time.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SearchBatchLog", ReplyAction:="http://tempuri.org/ISystemAdminService/SearchBatchLogResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SearchBatchLogTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SearchBatchLog(ByVal sessionId As Guid, ByVal batchCd As String, ByVal startDate As Nullable(Of Date), ByVal startTime As Nullable(Of Date), _
                            ByVal endDate As Nullable(Of Date), ByVal endTime As Nullable(Of Date)) As BatchLogResultDatasetEntity

    ''' <summary>
    ''' Both bounds are Nullable(Of Date), so either can be left open by passing Nothing, which is
    ''' sent as nil rather than as the default Date value.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SearchSynchLog", ReplyAction:="http://tempuri.org/ISystemAdminService/SearchSynchLogResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SearchSynchLogTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SearchSynchLog(ByVal sessionId As Guid, ByVal startDate As Nullable(Of Date), ByVal endDate As Nullable(Of Date)) As SynchLogResultDatasetEntity

    ''' <summary>
    ''' datasetName is a String selector. The same name, together with the returned
    ''' UnappliedDeltaDatasetEntity, is what SaveUnappliedDeltas takes.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetUnappliedDeltas", ReplyAction:="http://tempuri.org/ISystemAdminService/GetUnappliedDeltasResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetUnappliedDeltasTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetUnappliedDeltas(ByVal sessionId As Guid, ByVal datasetName As String) As UnappliedDeltaDatasetEntity

    ''' <summary>
    ''' datasetName comes first and there is no session Guid. The returned
    ''' UnappliedDeltaDatasetEntity is a new instance, and the one passed in is left unchanged.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveUnappliedDeltas", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveUnappliedDeltasResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveUnappliedDeltasTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveUnappliedDeltas(ByVal datasetName As String, ByVal entity As UnappliedDeltaDatasetEntity) As UnappliedDeltaDatasetEntity

    ''' <summary>
    ''' The four Date arguments are positional and non-nullable, so swapping any of them compiles
    ''' silently. For the two String arrays, Nothing is sent as nil and an empty array as an empty
    ''' element, so they are not equivalent filters. maxItems is a plain Integer.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetEBTMessageLogs", ReplyAction:="http://tempuri.org/ISystemAdminService/GetEBTMessageLogsResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetEBTMessageLogsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetEBTMessageLogs(ByVal sessionId As Guid, ByVal startdt As Date, ByVal starttm As Date, ByVal endDt As Date, _
                               ByVal endTm As Date, ByVal economicUnitNr As Integer, ByVal messageTypes() As String, _
                               ByVal statuses() As String, ByVal maxItems As Integer) As EBTMessageLogReadOnlyDatasetEntity

    ''' <summary>
    ''' Takes EBTMessageLogDatasetEntity, while GetEBTMessageLogs returns the read-only
    ''' EBTMessageLogReadOnlyDatasetEntity. A search result therefore cannot be passed here without
    ''' building the editable type.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveEBTMessageLogs", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveEBTMessageLogsResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveEBTMessageLogsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveEBTMessageLogs(ByVal entity As EBTMessageLogDatasetEntity) As EBTMessageLogDatasetEntity

    ''' <summary>
    ''' Returns EBTOnlineFileSequenceEntity, the type SaveEBTOnlineFileSequenceNumbers takes and
    ''' returns, and takes only the session Guid.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetEBTOnlineFileSequenceNumbers", ReplyAction:="http://tempuri.org/ISystemAdminService/GetEBTOnlineFileSequenceNumbersResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetEBTOnlineFileSequenceNumbersTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetEBTOnlineFileSequenceNumbers(ByVal sessionId As Guid) As EBTOnlineFileSequenceEntity

    ''' <summary>
    ''' Takes only the entity, with no session argument, and returns a new deserialized
    ''' EBTOnlineFileSequenceEntity.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/SaveEBTOnlineFileSequenceNumbers", ReplyAction:="http://tempuri.org/ISystemAdminService/SaveEBTOnlineFileSequenceNumbersResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/SaveEBTOnlineFileSequenceNumbersTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveEBTOnlineFileSequenceNumbers(ByVal entity As EBTOnlineFileSequenceEntity) As EBTOnlineFileSequenceEntity

    ''' <summary>
    ''' Returns a read-only list type, and no save operation in this contract accepts
    ''' EBTMessageTypeReadOnlyDatasetEntity.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/GetEBTMessageTypesReadOnly", ReplyAction:="http://tempuri.org/ISystemAdminService/GetEBTMessageTypesReadOnlyResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/GetEBTMessageTypesReadOnlyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetEBTMessageTypesReadOnly(ByVal sessionId As Guid) As EBTMessageTypeReadOnlyDatasetEntity

    ''' <summary>
    ''' A False reply is a normal return, while a fault or a communication exception surfaces as a
    ''' thrown exception. A caller checking the session must treat those cases separately rather
    ''' than reading any exception as False.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminService/IsMySessionGood", ReplyAction:="http://tempuri.org/ISystemAdminService/IsMySessionGoodResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminService/IsMySessionGoodTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function IsMySessionGood(ByVal sessionId As Guid) As Boolean
End Interface
