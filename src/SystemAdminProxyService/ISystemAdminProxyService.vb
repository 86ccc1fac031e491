' Declares the operations a system administration proxy offers to its callers: searches, lookups
' and saves over dataset entity types from the imported BusinessObjects namespace, plus a few
' calls that return keys, numbers, flags or raw bytes. Most areas pair a Get with a Save over one
' entity type, so an entity read by the first can be edited and passed to the second, which hands
' back an entity of that same type. The interface holds no state and imposes no order of calls;
' any such rule lives in the implementing class.
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects

Namespace SystemAdminProxyService
''' <summary>
''' Every member is a Function except TransferFamily, so an implementer must return a value from
''' each one but that Sub.
''' </summary>
Public Interface ISystemAdminProxyService
#Region "Get Methods"
#Region "Error Log Maintenance Screen Methods"
  ''' <summary>
  ''' Each filter except userId, computerName and dbSource is a nullable value type, so a caller can
  ''' pass Nothing for it without needing a placeholder value.
  ''' </summary>
  Function SearchErrorLogs(ByVal groupingId As Integer?, _
    ByVal userId As String, _
    ByVal clinicId As Guid?, _
    ByVal startDate As DateTime?, _
    ByVal endDate As DateTime?, _
    ByVal computerName As String, _
    ByVal dbSource As String _
    ) As ErrorLogSearchResultsDatasetEntity
#End Region

#Region "Session Type Maintenance Screen Methods"
  ''' <summary>
  ''' localAgencyId is Integer? here but Short? in SearchClinic, so a caller reusing one agency
  ''' value for both searches must convert between the two types.
  ''' </summary>
  Function SearchStaffPersons(ByVal userId As String, _
    ByVal firstName As String, _
    ByVal lastName As String, _
    ByVal localAgencyId As Integer?) As UserSearchResultsDatasetEntity
  ''' <summary>
  ''' Both session calls take the same user id and differ only in the dataset type they return, one
  ''' read-only and one editable.
  ''' </summary>
  Function GetActiveSessionReadOnly(ByVal userID As String) As ActiveSessionReadOnlyDatasetEntity
  Function GetActiveSession(ByVal userID As String) As ActiveSessionDatasetEntity
#End Region

#Region "Error Message Maintenance Screen Methods"
  Function GetErrorMessages() As ErrorMessagesDatasetEntity
  Function SaveErrorMessages(ByVal entity As ErrorMessagesDatasetEntity) As ErrorMessagesDatasetEntity
#End Region

#Region "List Management Screen Methods"
  Function GetListManagement() As ListManagementDatasetEntity
  Function SaveListManagement(ByVal entity As ListManagementDatasetEntity) As ListManagementDatasetEntity
#End Region

#Region "Local Agency Maintenance"
  Function GetLocalAgency(ByVal id As Guid) As LocalAgenciesEntity
  Function GetNewLocalAgency() As LocalAgenciesEntity
  ''' <summary>
  ''' Takes the same three filters as SearchLocalAgency but returns a LocalAgenciesEntity rather
  ''' than a search-results dataset, so the two are not interchangeable for callers.
  ''' </summary>
  Function GetSearchLocalAgencies(ByVal agencyName As String, ByVal ffid As Short?, ByVal status As String) As LocalAgenciesEntity
#End Region

#Region "User Interface Template Maintenance"
  Function GetUITemplates() As UITemplatesDatasetEntity
  Function SaveUITemplates(ByVal entity As UITemplatesDatasetEntity) As UITemplatesDatasetEntity
#End Region

#Region "User Interface Image Maintenance"
  Function GetUIImages() As UIImagesDatasetEntity
  ''' <summary>
  ''' One of three Get calls in this interface offered both with and without a suppressRelogin flag;
  ''' the others are GetPeerGroups and GetEBTMessageTypesReadOnly.
  ''' </summary>
  Function GetUIImages(ByVal suppressRelogin As Boolean) As UIImagesDatasetEntity
  Function SaveUIImages(ByVal entity As UIImagesDatasetEntity) As UIImagesDatasetEntity
#End Region

#Region "Clinic Maintenance Screen Methods"
  Function GetClinics(ByVal id As Guid) As ClinicsDatasetEntity
  ''' <summary>
  ''' Adds a sessionId ahead of the clinic id; since both parameters are Guid, swapping them still
  ''' compiles, so argument order must be checked by hand.
  ''' </summary>
  Function GetClinics(ByVal sessionId As Guid, ByVal id As Guid) As ClinicsDatasetEntity
  ''' <summary>
  ''' Like SaveLocalAgency and SaveUser, takes the record's Guid alongside the entity rather than
  ''' relying on the entity alone.
  ''' </summary>
  Function SaveClinics(ByVal id As Guid, ByVal entity As ClinicsDatasetEntity) As ClinicsDatasetEntity
  Function SearchClinic(ByVal clinicId As Integer?, ByVal clinicName As String, ByVal localAgencyId As Short?, ByVal status As String) As ClinicSearchResultsDatasetEntity
  Function GetNewClinics() As ClinicsDatasetEntity
  Function GetLocalAgencies() As LocalAgenciesEntity
  Function SaveLocalAgencies(ByVal entity As LocalAgenciesEntity) As LocalAgenciesEntity
  Function SaveLocalAgency(ByVal id As Guid, ByVal entity As LocalAgenciesEntity) As LocalAgenciesEntity
#End Region

#Region "System Parameters"
  Function GetSystemParmeters() As SystemParametersEntity
  Function SaveSystemParameters(ByVal entity As SystemParametersEntity) As SystemParametersEntity
#End Region

#Region "Zip Code Look Up"
  ''' <summary>
  ''' The code is passed as an Integer, so leading zeros are not part of the value; 02134 reaches
  ''' the implementation as 2134.
  ''' </summary>
  Function GetZipCodeLookUp(ByVal zipCode As Integer) As ZipCodeLookUpDatasetEntity
#End Region

#Region "Security Maintenance"
  Function GetSecurity() As SecurityDatasetEntity
  Function SaveSecurity(ByVal entity As SecurityDatasetEntity) As SecurityDatasetEntity
#End Region

#Region "Broadcast Message Maintenance"

  Function GetBroadcastMessages() As BroadcastMessageDatasetEntity
  Function DisplayBroadcastMessages() As BroadcastMessageReadOnlyDatasetEntity
  Function SaveBroadcastMessages(ByVal entity As BroadcastMessageDatasetEntity) As BroadcastMessageDatasetEntity

#End Region

#Region "Food Rules"
  Function GetFoodRules() As FoodRulesDatasetEntity
  Function SaveFoodRules(ByVal entity As FoodRulesDatasetEntity) As FoodRulesDatasetEntity
#End Region

#Region "Message"
  Function GetSystemMessages(ByVal businessArea As String) As MessagesReadOnlyDatasetEntity
  Function GetMessages() As MessagesEntity
  Function SaveMessages(ByVal entity As MessagesEntity) As MessagesEntity
#End Region

#Region "Setup Caching Maintenance Methods"
  Function GetAllUsers() As UserDatasetEntity
  Function GetCacheConfigs() As CacheConfigDatasetEntity
  Function SaveCacheConfig(ByVal entity As CacheConfigDatasetEntity) As CacheConfigDatasetEntity
#End Region

#Region "Local Agency Search"
  Function SearchLocalAgency(ByVal agencyName As String, ByVal agencyId As Short?, ByVal status As String) As LocalAgencySearchResultsDatasetEntity
#End Region

#Region "Get Forward Facing ID"
  Function GetFamilyForwardFacingID() As ForwardFacingIDDatasetEntity
  Function GetMemberForwardFacingID() As ForwardFacingIDDatasetEntity
  Function GetErrorForwardFacingID() As ForwardFacingIDDatasetEntity
#End Region

#Region "User Maintenance"
  Function GetUser(ByVal id As Guid) As UserDatasetEntity
  Function SaveUser(ByVal id As Guid, ByVal entity As UserDatasetEntity) As UserDatasetEntity
  Function GetNewUser() As UserDatasetEntity
#End Region

#Region " Authorization Key for FW - Check to see if fraud"

  ''' <summary>
  ''' Both ids are nullable here, and the clinic id comes first.
  ''' </summary>
  Function GetAuthorizationKeyMessage(ByVal clinicFFID As Integer?, ByVal agencyFFID As Integer?) As String

#End Region

#Region " Authorization Key for NDT - Generate NDT Authorization Key for the MIS"

  ''' <summary>
  ''' Unlike GetAuthorizationKeyMessage, the ids are required and the agency id comes first, so
  ''' copying arguments between the two calls in the same order swaps them.
  ''' </summary>
  Function GetNDTAuthorizationKey(ByVal agencyFFID As Integer, ByVal clinicFFID As Integer) As String

#End Region

#Region " Get Invisible ID "
  Function GetFIForwardFacingID() As ForwardFacingIDDatasetEntity
  ''' <summary>
  ''' numRequested is a Byte, limiting a request to 0 through 255, yet the result is a single
  ''' Integer.
  ''' </summary>
  Function GetFINumber(ByVal numRequested As Byte) As Integer

#End Region

#Region "Peer Group"
  Function GetPeerGroups() As PeerGroupReadOnlyDatasetEntity
  Function GetPeerGroups(ByVal suppressRelogin As Boolean) As PeerGroupReadOnlyDatasetEntity
#End Region

#Region "Start Up Methods"
  Function GetAllStates() As AdminUtilityDatasetEntity
#End Region

#Region "Signature Capture"
  Function GetSignatureCaptureByBenefitFamily(ByVal benefitFamilyID As Guid) As SignatureCaptureDataSetEntity
  Function GetSignatureCapture() As SignatureCaptureDataSetEntity
  Function SaveSignatureCapture(ByVal entity As SignatureCaptureDataSetEntity) As SignatureCaptureDataSetEntity
#End Region

#Region "Laptop Sync"
  ''' <summary>
  ''' Reports its outcome only as a Boolean, so a caller learns nothing beyond success or failure
  ''' from the return value.
  ''' </summary>
  Function SaveDisconnectedDiffgram(ByVal delta As SALaptopDiffgram) As Boolean
#End Region

#Region "SendEmail"

  Function SendEmail(ByVal emailMessage As EMailMessage) As Boolean

#End Region

#Region "Transfer Family"
  ''' <summary>
  ''' Returns nothing; all three arguments are Guid, so old clinic, new clinic and the third id can
  ''' be swapped without a compile error.
  ''' </summary>
  Sub TransferFamily(ByVal oldClinicId As Guid, ByVal newClinicId As Guid, ByVal stfpId As Guid)
#End Region

#Region "Synchronization Log"
  Function SearchSynchLog(ByVal startDate As DateTime?, ByVal endDate As DateTime?) As SynchLogResultDatasetEntity
#End Region

#Region "Batch Log"
  ''' <summary>
  ''' Date and time arrive as separate nullable values for each end of the range, so a caller
  ''' filtering by time must fill both the date and the time parameter.
  ''' </summary>
  Function SearchBatchLog(ByVal batchCd As String, ByVal startDate As DateTime?, ByVal startTime As DateTime?, ByVal endDate As DateTime?, ByVal endTime As DateTime?) As BatchLogResultDatasetEntity
#End Region

#Region "Check Session State"
  Function GetMyRunner() As String
  Function IsMySessionGood() As Boolean
#End Region

#Region "Authorization Keys"
  Function GetAuthorizationKeys() As AuthorizationKeysDataSetEntity
#End Region

#Region "Synchronization Admin"
  Function GetSynchAdmin() As SynchAdminDatasetEntity
  Function SaveSynchAdmin(ByVal entity As SynchAdminDatasetEntity) As SynchAdminDatasetEntity
#End Region

#Region "Remove Unapplied Deltas"
  ''' <summary>
  ''' Returns the error record's content as a raw byte array rather than a dataset entity.
  ''' </summary>
  Function GetTheError(ByVal errorId As Integer) As Byte()
  Function GetUnappliedDeltas(ByVal datasetName As String) As UnappliedDeltaDatasetEntity
  ''' <summary>
  ''' The dataset name is passed again on save, so it must match the name given to
  ''' GetUnappliedDeltas for the same entity.
  ''' </summary>
  Function SaveUnappliedDeltas(ByVal datasetName As String, ByVal entity As UnappliedDeltaDatasetEntity) As UnappliedDeltaDatasetEntity

#End Region

#End Region

#Region "EBT Online File Login"
  ''' <summary>
  ''' Unlike the other log searches, the date and time bounds are not nullable, so every call must
  ''' supply all four; maxItems caps the number of rows requested.
  ''' </summary>
  Function GetEBTMessageLogs(ByVal startdt As DateTime, _
                             ByVal starttm As DateTime, _
                             ByVal endDt As DateTime, _
                             ByVal endTm As DateTime, _
                             ByVal economicUnitNr As Integer, _
                             ByVal messageTypes As List(Of String), _
                             ByVal statuses As List(Of String), _
                             ByVal maxItems As Integer) As EBTMessageLogReadOnlyDatasetEntity

  Function SaveEBTMessageLogs(ByVal entity As EBTMessageLogDatasetEntity) As EBTMessageLogDatasetEntity

  Function GetEBTMessageTypesReadOnly() As EBTMessageTypeReadOnlyDatasetEntity
  Function GetEBTMessageTypesReadOnly(ByVal suppressRelogin As Boolean) As EBTMessageTypeReadOnlyDatasetEntity

  Function GetEBTOnlineFileSequenceNumbers() As EBTOnlineFileSequenceEntity
  ''' <summary>
  ''' The return type sits on a continuation line after the underscore.
  ''' </summary>
  Function SaveEBTOnlineFileSequenceNumbers(ByVal entity As EBTOnlineFileSequenceEntity) _
      As EBTOnlineFileSequenceEntity

#End Region

End Interface
End Namespace
