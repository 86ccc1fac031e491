Imports TALMEBEX.Services.SystemAdministration.BusinessObjects

''' <summary>
''' WCF client for ISystemAdminService. Each call goes through the channel of the named client
''' endpoint given to the constructor.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>
Partial Public Class SystemAdminServiceClient
    Inherits System.ServiceModel.ClientBase(Of ISystemAdminService)
    Implements ISystemAdminService

    ''' <summary>
    ''' The name must match the name of a client endpoint in the application's configuration, from
    ''' which ClientBase takes the address, binding and contract; a name with no matching entry
    ''' makes this constructor throw InvalidOperationException before any call is made. Because the
    ''' class carries DebuggerStepThrough, the debugger steps over these members instead of stopping
    ''' inside them.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        ' No message is sent here; ClientBase creates the channel on the first read of Channel and
        ' opens it on the first call, so an unreachable address shows up as an exception from the
        ' first method call, not from construction.
        MyBase.New(endpointConfigurationName)
    End Sub

    ''' <summary>
    ''' Each member below has the same one-line body: the arguments are serialized and sent through
    ''' the shared Channel, the call blocks until the reply arrives or the binding's send timeout
    ''' runs out, and the deserialized reply is returned unchanged. A service fault reaches the
    ''' caller as a FaultException, a transport failure as a CommunicationException and a timeout as
    ''' a TimeoutException. After a transport failure or timeout the channel can enter the Faulted
    ''' state, after which this client can make no further calls and must be aborted and replaced by
    ''' a new instance.
    ''' </summary>
    Public Function GetAllStates(ByVal sessionId As Guid) As AdminUtilityDatasetEntity Implements ISystemAdminService.GetAllStates
        ' sessionId is only forwarded; nothing here checks it, so an empty or stale Guid is judged
        ' by the service alone, and its verdict comes back as the return value or as an exception.
        Return MyBase.Channel.GetAllStates(sessionId)
    End Function

    Public Function GetPeerGroups(ByVal sessionId As Guid) As PeerGroupReadOnlyDatasetEntity Implements ISystemAdminService.GetPeerGroups
        Return MyBase.Channel.GetPeerGroups(sessionId)
    End Function

    ''' <summary>
    ''' Both arguments are Guids, so passing id and sessionId in swapped order compiles without
    ''' complaint; the mistake can only surface through the service's reply.
    ''' </summary>
    Public Function GetUser(ByVal sessionId As Guid, ByVal id As Guid) As UserDatasetEntity Implements ISystemAdminService.GetUser
        Return MyBase.Channel.GetUser(sessionId, id)
    End Function

    ''' <summary>
    ''' Unlike the Get methods, this takes no sessionId. The returned entity is a new object
    ''' deserialized from the reply, not the one passed in, so any values the service assigns are
    ''' seen only through the return value while the caller's instance keeps its state from before
    ''' the call.
    ''' </summary>
    Public Function SaveUser(ByVal id As Guid, ByVal entity As UserDatasetEntity) As UserDatasetEntity Implements ISystemAdminService.SaveUser
        Return MyBase.Channel.SaveUser(id, entity)
    End Function

    Public Function GetActiveSessionReadOnly(ByVal sessionId As Guid, ByVal userID As String) As ActiveSessionReadOnlyDatasetEntity Implements ISystemAdminService.GetActiveSessionReadOnly
        Return MyBase.Channel.GetActiveSessionReadOnly(sessionId, userID)
    End Function

    ''' <summary>
    ''' Takes the same arguments as GetActiveSessionReadOnly above and differs only in returning the
    ''' editable type, which is the one SaveActiveSession accepts.
    ''' </summary>
    Public Function GetActiveSession(ByVal sessionId As Guid, ByVal userID As String) As ActiveSessionDatasetEntity Implements ISystemAdminService.GetActiveSession
        Return MyBase.Channel.GetActiveSession(sessionId, userID)
    End Function

    ''' <summary>
    ''' A Nullable argument left as Nothing is sent with no value, and the two String filters may be
    ''' Nothing too; nothing here combines or validates them, so groupingId = 5 with clinicId =
    ''' Nothing reaches the service as exactly one set filter and one unset.
    ''' </summary>
    Public Function SearchErrorLogs(ByVal sessionId As Guid, ByVal groupingId As Nullable(Of Integer), ByVal userId As String, ByVal clinicId As Nullable(Of Guid), ByVal startDate As Nullable(Of Date), ByVal endDate As Nullable(Of Date), ByVal computerName As String, ByVal dbSource As String) As ErrorLogSearchResultsDatasetEntity Implements ISystemAdminService.SearchErrorLogs
        Return MyBase.Channel.SearchErrorLogs(sessionId, groupingId, userId, clinicId, startDate, endDate, computerName, dbSource)
    End Function

    ''' <summary>
    ''' The reply is returned as a raw Byte array with no decoding here; the array the caller holds
    ''' is its own deserialized copy.
    ''' </summary>
    Public Function GetTheError(ByVal sessionId As Guid, ByVal errorId As Integer) As Byte() Implements ISystemAdminService.GetTheError
        Return MyBase.Channel.GetTheError(sessionId, errorId)
    End Function

    ''' <summary>
    ''' localAgencyId is Nullable(Of Integer) here, while SearchClinic and SearchLocalAgency take
    ''' the agency id as Nullable(Of Short); a value such as 40000 fits this parameter but overflows
    ''' Short, whose maximum is 32767, when converted for those two.
    ''' </summary>
    Public Function SearchStaffPersons(ByVal sessionId As Guid, ByVal userId As String, ByVal firstName As String, ByVal lastName As String, ByVal localAgencyId As Nullable(Of Integer)) As UserSearchResultsDatasetEntity Implements ISystemAdminService.SearchStaffPersons
        Return MyBase.Channel.SearchStaffPersons(sessionId, userId, firstName, lastName, localAgencyId)
    End Function

    ''' <summary>
    ''' This and the three ForwardFacingID methods after it each take only sessionId and return the
    ''' same ForwardFacingIDDatasetEntity type, so which method is called selects the service
    ''' operation, not the shape of the result.
    ''' </summary>
    Public Function GetFIForwardFacingID(ByVal sessionId As Guid) As ForwardFacingIDDatasetEntity Implements ISystemAdminService.GetFIForwardFacingID
        Return MyBase.Channel.GetFIForwardFacingID(sessionId)
    End Function

    ''' <summary>
    ''' numRequested is a Byte and holds only 0 through 255; converting a larger count, such as
    ''' CByte(300), raises OverflowException in the caller before any message is sent.
    ''' </summary>
    Public Function GetFINumber(ByVal sessionId As Guid, ByVal numRequested As Byte) As Integer Implements ISystemAdminService.GetFINumber
        Return MyBase.Channel.GetFINumber(sessionId, numRequested)
    End Function

    Public Function GetFamilyForwardFacingID(ByVal sessionId As Guid) As ForwardFacingIDDatasetEntity Implements ISystemAdminService.GetFamilyForwardFacingID
        Return MyBase.Channel.GetFamilyForwardFacingID(sessionId)
    End Function

    Public Function GetMemberForwardFacingID(ByVal sessionId As Guid) As ForwardFacingIDDatasetEntity Implements ISystemAdminService.GetMemberForwardFacingID
        Return MyBase.Channel.GetMemberForwardFacingID(sessionId)
    End Function

    Public Function GetErrorForwardFacingID(ByVal sessionId As Guid) As ForwardFacingIDDatasetEntity Implements ISystemAdminService.GetErrorForwardFacingID
        Return MyBase.Channel.GetErrorForwardFacingID(sessionId)
    End Function

    ''' <summary>
    ''' Returns the editable type that SaveBroadcastMessage accepts; DisplayBroadCastMessage below
    ''' returns a separate read-only type.
    ''' </summary>
    Public Function GetBroadcastMessage(ByVal sessionId As Guid) As BroadcastMessageDatasetEntity Implements ISystemAdminService.GetBroadcastMessage
        Return MyBase.Channel.GetBroadcastMessage(sessionId)
    End Function

    Public Function DisplayBroadCastMessage(ByVal sessionId As Guid) As BroadcastMessageReadOnlyDatasetEntity Implements ISystemAdminService.DisplayBroadCastMessage
        Return MyBase.Channel.DisplayBroadCastMessage(sessionId)
    End Function

    Public Function GetClinics(ByVal sessionId As Guid, ByVal id As Guid) As ClinicsDatasetEntity Implements ISystemAdminService.GetClinics
        Return MyBase.Channel.GetClinics(sessionId, id)
    End Function

    ''' <summary>
    ''' Returns the same ClinicsDatasetEntity type as GetClinics, which is the type SaveClinics
    ''' takes along with an id Guid.
    ''' </summary>
    Public Function GetNewClinics(ByVal sessionId As Guid) As ClinicsDatasetEntity Implements ISystemAdminService.GetNewClinics
        Return MyBase.Channel.GetNewClinics(sessionId)
    End Function

    ''' <summary>
    ''' clinicId here is Nullable(Of Integer) whereas GetClinics and SaveClinics identify a clinic
    ''' by Guid, so a value from one cannot be passed to the other without a separate lookup.
    ''' </summary>
    Public Function SearchClinic(ByVal sessionId As Guid, ByVal clinicId As Nullable(Of Integer), ByVal clinicName As String, ByVal localAgencyId As Nullable(Of Short), ByVal status As String) As ClinicSearchResultsDatasetEntity Implements ISystemAdminService.SearchClinic
        Return MyBase.Channel.SearchClinic(sessionId, clinicId, clinicName, localAgencyId, status)
    End Function

    Public Function GetCacheConfigs(ByVal sessionId As Guid) As CacheConfigDatasetEntity Implements ISystemAdminService.GetCacheConfigs
        Return MyBase.Channel.GetCacheConfigs(sessionId)
    End Function

    Public Function GetErrorMessages(ByVal sessionId As Guid) As ErrorMessagesDatasetEntity Implements ISystemAdminService.GetErrorMessages
        Return MyBase.Channel.GetErrorMessages(sessionId)
    End Function

    Public Function GetListManagement(ByVal sessionId As Guid) As ListManagementDatasetEntity Implements ISystemAdminService.GetListManagement
        Return MyBase.Channel.GetListManagement(sessionId)
    End Function

    ''' <summary>
    ''' GetLocalAgency, GetNewLocalAgency and GetLocalAgencies all return LocalAgenciesEntity;
    ''' SaveLocalAgency takes an id with the entity, while SaveLocalAgencies takes the entity alone.
    ''' </summary>
    Public Function GetLocalAgency(ByVal sessionId As Guid, ByVal id As Guid) As LocalAgenciesEntity Implements ISystemAdminService.GetLocalAgency
        Return MyBase.Channel.GetLocalAgency(sessionId, id)
    End Function

    Public Function GetNewLocalAgency(ByVal sessionId As Guid) As LocalAgenciesEntity Implements ISystemAdminService.GetNewLocalAgency
        Return MyBase.Channel.GetNewLocalAgency(sessionId)
    End Function

    Public Function GetLocalAgencies(ByVal sessionId As Guid) As LocalAgenciesEntity Implements ISystemAdminService.GetLocalAgencies
        Return MyBase.Channel.GetLocalAgencies(sessionId)
    End Function

    ''' <summary>
    ''' businessArea is forwarded as given; nothing on this side restricts its values or its case.
    ''' </summary>
    Public Function GetSystemMessages(ByVal sessionId As Guid, ByVal businessArea As String) As MessagesReadOnlyDatasetEntity Implements ISystemAdminService.GetSystemMessages
        Return MyBase.Channel.GetSystemMessages(sessionId, businessArea)
    End Function

    Public Function GetMessages(ByVal sessionId As Guid) As MessagesEntity Implements ISystemAdminService.GetMessages
        Return MyBase.Channel.GetMessages(sessionId)
    End Function

    Public Function GetSecurity(ByVal sessionId As Guid) As SecurityDatasetEntity Implements ISystemAdminService.GetSecurity
        Return MyBase.Channel.GetSecurity(sessionId)
    End Function

    Public Function GetSystemParameters(ByVal sessionId As Guid) As SystemParametersEntity Implements ISystemAdminService.GetSystemParameters
        Return MyBase.Channel.GetSystemParameters(sessionId)
    End Function

    Public Function GetUIImages(ByVal sessionId As Guid) As UIImagesDatasetEntity Implements ISystemAdminService.GetUIImages
        Return MyBase.Channel.GetUIImages(sessionId)
    End Function

    Public Function GetUITemplates(ByVal sessionId As Guid) As UITemplatesDatasetEntity Implements ISystemAdminService.GetUITemplates
        Return MyBase.Channel.GetUITemplates(sessionId)
    End Function

    ''' <summary>
    ''' zipCode is an Integer, so leading zeros do not survive: a code written as 02134 reaches the
    ''' service as 2134.
    ''' </summary>
    Public Function GetZipCodeLookUp(ByVal sessionId As Guid, ByVal zipCode As Integer) As ZipCodeLookUpDatasetEntity Implements ISystemAdminService.GetZipCodeLookUp
        Return MyBase.Channel.GetZipCodeLookUp(sessionId, zipCode)
    End Function

    Public Function GetLogin(ByVal sessionId As Guid, ByVal userID As String) As LoginDatasetEntity Implements ISystemAdminService.GetLogin
        Return MyBase.Channel.GetLogin(sessionId, userID)
    End Function

    Public Function GetFoodRule(ByVal sessionId As Guid) As FoodRulesDatasetEntity Implements ISystemAdminService.GetFoodRule
        Return MyBase.Channel.GetFoodRule(sessionId)
    End Function

    Public Function GetAllUsers(ByVal sessionId As Guid) As UserDatasetEntity Implements ISystemAdminService.GetAllUsers
        Return MyBase.Channel.GetAllUsers(sessionId)
    End Function

    Public Function GetAuthorizationKeys(ByVal sessionId As Guid) As AuthorizationKeysDataSetEntity Implements ISystemAdminService.GetAuthorizationKeys
        Return MyBase.Channel.GetAuthorizationKeys(sessionId)
    End Function

    Public Function GetSynchAdmin(ByVal sessionId As Guid) As SynchAdminDatasetEntity Implements ISystemAdminService.GetSynchAdmin
        Return MyBase.Channel.GetSynchAdmin(sessionId)
    End Function

    ''' <summary>
    ''' The entity comes first and userID second here, the reverse of GetActiveSession, where userID
    ''' follows sessionId; as the types differ, a swapped call fails to compile.
    ''' </summary>
    Public Function SaveActiveSession(ByVal entity As ActiveSessionDatasetEntity, ByVal userID As String) As ActiveSessionDatasetEntity Implements ISystemAdminService.SaveActiveSession
        Return MyBase.Channel.SaveActiveSession(entity, userID)
    End Function

    Public Function SaveBroadcastMessage(ByVal entity As BroadcastMessageDatasetEntity) As BroadcastMessageDatasetEntity Implements ISystemAdminService.SaveBroadcastMessage
        Return MyBase.Channel.SaveBroadcastMessage(entity)
    End Function

    Public Function SaveCacheConfig(ByVal entity As CacheConfigDatasetEntity) As CacheConfigDatasetEntity Implements ISystemAdminService.SaveCacheConfig
        Return MyBase.Channel.SaveCacheConfig(entity)
    End Function

    ''' <summary>
    ''' Like SaveUser and SaveLocalAgency, this takes an id Guid with the entity and no sessionId;
    ''' the other Save methods take the entity alone.
    ''' </summary>
    Public Function SaveClinics(ByVal id As Guid, ByVal entity As ClinicsDatasetEntity) As ClinicsDatasetEntity Implements ISystemAdminService.SaveClinics
        Return MyBase.Channel.SaveClinics(id, entity)
    End Function

    Public Function SaveErrorMessages(ByVal entity As ErrorMessagesDatasetEntity) As ErrorMessagesDatasetEntity Implements ISystemAdminService.SaveErrorMessages
        Return MyBase.Channel.SaveErrorMessages(entity)
    End Function

    Public Function SaveListManagement(ByVal entity As ListManagementDatasetEntity) As ListManagementDatasetEntity Implements ISystemAdminService.SaveListManagement
        Return MyBase.Channel.SaveListManagement(entity)
    End Function

    Public Function SaveLocalAgency(ByVal id As Guid, ByVal entity As LocalAgenciesEntity) As LocalAgenciesEntity Implements ISystemAdminService.SaveLocalAgency
        Return MyBase.Channel.SaveLocalAgency(id, entity)
    End Function

    Public Function SaveSynchAdmin(ByVal entity As SynchAdminDatasetEntity) As SynchAdminDatasetEntity Implements ISystemAdminService.SaveSynchAdmin
        Return MyBase.Channel.SaveSynchAdmin(entity)
    End Function

    Public Function SaveLocalAgencies(ByVal entity As LocalAgenciesEntity) As LocalAgenciesEntity Implements ISystemAdminService.SaveLocalAgencies
        Return MyBase.Channel.SaveLocalAgencies(entity)
    End Function

    Public Function SaveMessages(ByVal entity As MessagesEntity) As MessagesEntity Implements ISystemAdminService.SaveMessages
        Return MyBase.Channel.SaveMessages(entity)
    End Function

    Public Function SaveSecurity(ByVal entity As SecurityDatasetEntity) As SecurityDatasetEntity Implements ISystemAdminService.SaveSecurity
        Return MyBase.Channel.SaveSecurity(entity)
    End Function

    Public Function SaveSystemParameters(ByVal entity As SystemParametersEntity) As SystemParametersEntity Implements ISystemAdminService.SaveSystemParameters
        Return MyBase.Channel.SaveSystemParameters(entity)
    End Function

    Public Function SaveUIImages(ByVal entity As UIImagesDatasetEntity) As UIImagesDatasetEntity Implements ISystemAdminService.SaveUIImages
        Return MyBase.Channel.SaveUIImages(entity)
    End Function

    Public Function SaveUITemplates(ByVal entity As UITemplatesDatasetEntity) As UITemplatesDatasetEntity Implements ISystemAdminService.SaveUITemplates
        Return MyBase.Channel.SaveUITemplates(entity)
    End Function

    Public Function SaveFoodRule(ByVal entity As FoodRulesDatasetEntity) As FoodRulesDatasetEntity Implements ISystemAdminService.SaveFoodRule
        Return MyBase.Channel.SaveFoodRule(entity)
    End Function

    ''' <summary>
    ''' agencyId is Nullable(Of Short), so it spans -32768 to 32767; Nothing sends no value for this
    ''' filter.
    ''' </summary>
    Public Function SearchLocalAgency(ByVal sessionId As Guid, ByVal agencyName As String, ByVal agencyId As Nullable(Of Short), ByVal status As String) As LocalAgencySearchResultsDatasetEntity Implements ISystemAdminService.SearchLocalAgency
        Return MyBase.Channel.SearchLocalAgency(sessionId, agencyName, agencyId, status)
    End Function

    Public Function GetNewUser(ByVal sessionId As Guid) As UserDatasetEntity Implements ISystemAdminService.GetNewUser
        Return MyBase.Channel.GetNewUser(sessionId)
    End Function

    ''' <summary>
    ''' clinicFFID comes before agencyFFID here and either may be Nothing, while
    ''' GetNDTAuthorizationKey below takes agencyFFID first and requires both; as all four are
    ''' integers, a swapped pair compiles and passes through unnoticed.
    ''' </summary>
    Public Function GetAuthorizationKeyMessage(ByVal sessionId As Guid, ByVal clinicFFID As Nullable(Of Integer), ByVal agencyFFID As Nullable(Of Integer)) As String Implements ISystemAdminService.GetAuthorizationKeyMessage
        Return MyBase.Channel.GetAuthorizationKeyMessage(sessionId, clinicFFID, agencyFFID)
    End Function

    Public Function GetNDTAuthorizationKey(ByVal sessionId As Guid, ByVal agencyFFID As Integer, ByVal clinicFFID As Integer) As String Implements ISystemAdminService.GetNDTAuthorizationKey
        Return MyBase.Channel.GetNDTAuthorizationKey(sessionId, agencyFFID, clinicFFID)
    End Function

    Public Function GetSignatureCaptureByBenefitFamily(ByVal sessionId As Guid, ByVal benefitFamilyID As Guid) As SignatureCaptureDataSetEntity Implements ISystemAdminService.GetSignatureCaptureByBenefitFamily
        Return MyBase.Channel.GetSignatureCaptureByBenefitFamily(sessionId, benefitFamilyID)
    End Function

    Public Function GetSignatureCapture(ByVal sessionId As Guid) As SignatureCaptureDataSetEntity Implements ISystemAdminService.GetSignatureCapture
        Return MyBase.Channel.GetSignatureCapture(sessionId)
    End Function

    Public Function SaveSignatureCapture(ByVal entity As SignatureCaptureDataSetEntity) As SignatureCaptureDataSetEntity Implements ISystemAdminService.SaveSignatureCapture
        Return MyBase.Channel.SaveSignatureCapture(entity)
    End Function

    ''' <summary>
    ''' This and SendEmail take no sessionId and return only a Boolean passed through from the
    ''' service, so a False result and a thrown exception are separate outcomes the caller must
    ''' handle apart.
    ''' </summary>
    Public Function SaveDisconnectedDiffgram(ByVal delta As SALaptopDiffgram) As Boolean Implements ISystemAdminService.SaveDisconnectedDiffgram
        Return MyBase.Channel.SaveDisconnectedDiffgram(delta)
    End Function

    Public Function SendEmail(ByVal emailMessage As EMailMessage) As Boolean Implements ISystemAdminService.SendEmail
        Return MyBase.Channel.SendEmail(emailMessage)
    End Function

    ''' <summary>
    ''' Nothing comes back to the caller, and the four arguments are all Guids, so their order
    ''' (sessionId, old clinic, new clinic, stfpID) is the only guard against mixing them up.
    ''' </summary>
    Public Sub TransferClinicFamilies(ByVal sessionId As Guid, ByVal oldClinicId As Guid, ByVal newClinicId As Guid, ByVal stfpID As Guid) Implements ISystemAdminService.TransferClinicFamilies
        MyBase.Channel.TransferClinicFamilies(sessionId, oldClinicId, newClinicId, stfpID)
    End Sub

    ''' <summary>
    ''' The only member with no parameters, so it is sent without any sessionId.
    ''' </summary>
    Public Function GetMyRunner() As String Implements ISystemAdminService.GetMyRunner
        Return MyBase.Channel.GetMyRunner()
    End Function

    ''' <summary>
    ''' agencyID and clinicID are Short here, unlike the Integer FFIDs of GetNDTAuthorizationKey;
    ''' the result type is the same one SetDisconnectedOrNDTServer returns.
    ''' </summary>
    Public Function PerformNDTValidationChecks(ByVal sessionId As Guid, ByVal agencyID As Short, ByVal clinicID As Short, ByVal isNDT As Boolean) As NDTValidationResults Implements ISystemAdminService.PerformNDTValidationChecks
        Return MyBase.Channel.PerformNDTValidationChecks(sessionId, agencyID, clinicID, isNDT)
    End Function

    ''' <summary>
    ''' schedOffset and computername are forwarded as unparsed strings; isActive and isNDT travel as
    ''' two independent flags, so all four combinations reach the service.
    ''' </summary>
    Public Function SetDisconnectedOrNDTServer(ByVal sessionId As Guid, ByVal agencyID As Short, ByVal clinicID As Short, ByVal isActive As Boolean, ByVal isNDT As Boolean, ByVal schedOffset As String, ByVal computername As String) As NDTValidationResults Implements ISystemAdminService.SetDisconnectedOrNDTServer
        Return MyBase.Channel.SetDisconnectedOrNDTServer(sessionId, agencyID, clinicID, isActive, isNDT, schedOffset, computername)
    End Function

    ''' <summary>
    ''' This, RefreshSyncList and GetSyncLogDetailsAndErrors return only an Integer that is passed
    ''' through unchanged from the service.
    ''' </summary>
    Public Function GetAllAuthorizationKeys(ByVal sessionId As Guid) As Integer Implements ISystemAdminService.GetAllAuthorizationKeys
        Return MyBase.Channel.GetAllAuthorizationKeys(sessionId)
    End Function

    Public Function RefreshSyncList(ByVal sessionId As Guid, ByVal fromDt As Date, ByVal toDt As Date) As Integer Implements ISystemAdminService.RefreshSyncList
        Return MyBase.Channel.RefreshSyncList(sessionId, fromDt, toDt)
    End Function

    Public Function GetSyncLogDetailsAndErrors(ByVal sessionId As Guid, ByVal syncID As String, ByVal getEvents As Boolean, ByVal getErrors As Boolean) As Integer Implements ISystemAdminService.GetSyncLogDetailsAndErrors
        Return MyBase.Channel.GetSyncLogDetailsAndErrors(sessionId, syncID, getEvents, getErrors)
    End Function

    ''' <summary>
    ''' The date and time of each end are separate Nullable(Of Date) values; all four are sent as
    ''' given and no date is merged with its time here, so startDate with startTime = Nothing
    ''' reaches the service unchanged.
    ''' </summary>
    Public Function SearchBatchLog(ByVal sessionId As Guid, ByVal batchCd As String, ByVal startDate As Nullable(Of Date), ByVal startTime As Nullable(Of Date), ByVal endDate As Nullable(Of Date), ByVal endTime As Nullable(Of Date)) As BatchLogResultDatasetEntity Implements ISystemAdminService.SearchBatchLog
        Return MyBase.Channel.SearchBatchLog(sessionId, batchCd, startDate, startTime, endDate, endTime)
    End Function

    Public Function SearchSynchLog(ByVal sessionId As Guid, ByVal startDate As Nullable(Of Date), ByVal endDate As Nullable(Of Date)) As SynchLogResultDatasetEntity Implements ISystemAdminService.SearchSynchLog
        Return MyBase.Channel.SearchSynchLog(sessionId, startDate, endDate)
    End Function

    Public Function GetUnappliedDeltas(ByVal sessionId As Guid, ByVal datasetName As String) As UnappliedDeltaDatasetEntity Implements ISystemAdminService.GetUnappliedDeltas
        Return MyBase.Channel.GetUnappliedDeltas(sessionId, datasetName)
    End Function

    ''' <summary>
    ''' datasetName comes first and the entity second, with no sessionId, whereas GetUnappliedDeltas
    ''' takes sessionId before datasetName.
    ''' </summary>
    Public Function SaveUnappliedDeltas(ByVal datasetName As String, ByVal entity As UnappliedDeltaDatasetEntity) As UnappliedDeltaDatasetEntity Implements ISystemAdminService.SaveUnappliedDeltas
        Return MyBase.Channel.SaveUnappliedDeltas(datasetName, entity)
    End Function

    ''' <summary>
    ''' messageTypes and statuses can arrive at the service as Nothing or as an empty array, since
    ''' serialization keeps the two apart; maxItems is sent without a bound check, so 0 or a
    ''' negative count goes through as is.
    ''' </summary>
    Public Function GetEBTMessageLogs(ByVal sessionId As Guid, ByVal startdt As Date, ByVal starttm As Date, ByVal endDt As Date, ByVal endTm As Date, ByVal economicUnitNr As Integer, ByVal messageTypes() As String, ByVal statuses() As String, ByVal maxItems As Integer) As EBTMessageLogReadOnlyDatasetEntity Implements ISystemAdminService.GetEBTMessageLogs
        Return MyBase.Channel.GetEBTMessageLogs(sessionId, startdt, starttm, endDt, endTm, economicUnitNr, messageTypes, statuses, maxItems)
    End Function

    Public Function SaveEBTMessageLogs(ByVal entity As EBTMessageLogDatasetEntity) As EBTMessageLogDatasetEntity Implements ISystemAdminService.SaveEBTMessageLogs
        Return MyBase.Channel.SaveEBTMessageLogs(entity)
    End Function

    Public Function GetEBTOnlineFileSequenceNumbers(ByVal sessionId As Guid) As EBTOnlineFileSequenceEntity Implements ISystemAdminService.GetEBTOnlineFileSequenceNumbers
        Return MyBase.Channel.GetEBTOnlineFileSequenceNumbers(sessionId)
    End Function

    ''' <summary>
    ''' Pairs with GetEBTOnlineFileSequenceNumbers: the returned entity, not the argument, holds
    ''' whatever the service stored.
    ''' </summary>
    Public Function SaveEBTOnlineFileSequenceNumbers(ByVal entity As EBTOnlineFileSequenceEntity) As EBTOnlineFileSequenceEntity Implements ISystemAdminService.SaveEBTOnlineFileSequenceNumbers
        Return MyBase.Channel.SaveEBTOnlineFileSequenceNumbers(entity)
    End Function

    Public Function GetEBTMessageTypesReadOnly(ByVal sessionId As Guid) As EBTMessageTypeReadOnlyDatasetEntity Implements ISystemAdminService.GetEBTMessageTypesReadOnly
        Return MyBase.Channel.GetEBTMessageTypesReadOnly(sessionId)
    End Function

    ''' <summary>
    ''' A transport failure throws rather than returning False, so a False answer from the service
    ''' and an unreachable service are distinguishable by the caller.
    ''' </summary>
    Public Function IsMySessionGood(ByVal sessionId As Guid) As Boolean Implements ISystemAdminService.IsMySessionGood
        Return MyBase.Channel.IsMySessionGood(sessionId)
    End Function
End Class
