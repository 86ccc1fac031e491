' Stand-in for the remote system-administration back end, a database-backed server that can't be
' had here. It is not that server: it holds one set of entities in memory, seeded at start from
' Data/<EntityTypeName>.xml beside the exe, and computes every answer from what it was sent or
' holds. Sign-in belongs to the host: any session other than Guid.Empty counts as signed in.

Imports System.Configuration
Imports System.IO
Imports System.Net.Mail
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.Text
Imports TALMEBEX
Imports TALMEBEX.Services.Base.BusinessObjects
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Public Class SystemAdminService
    Implements ISystemAdminService

    Private Const NoSession As String = "Session does not exist"
    Private ReadOnly _held As New Dictionary(Of Type, Object)

    ''' <summary>
    ''' A host for one instance, listening on the addresses that the appSettings
    ''' "SystemAdminEndPoint" and "SystemAdminLocalEndPoint" give.
    ''' </summary>
    Public Shared Function CreateHost() As ServiceHost
        Dim host As New ServiceHost(New SystemAdminService())
        For Each key In {"SystemAdminEndPoint", "SystemAdminLocalEndPoint"}
            host.AddServiceEndpoint(GetType(ISystemAdminService), New BasicHttpBinding(), ConfigurationManager.AppSettings(key))
        Next
        Return host
    End Function

    Public Sub New()
        Dim dataFolder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data")
        If Not Directory.Exists(dataFolder) Then Return
        For Each file In Directory.GetFiles(dataFolder, "*.xml")
            Dim entityType = GetType(ClinicsDatasetEntity).Assembly.GetType(GetType(ClinicsDatasetEntity).Namespace & "." & Path.GetFileNameWithoutExtension(file), True)
            Using stream = System.IO.File.OpenRead(file)
                _held(entityType) = New DataContractSerializer(entityType).ReadObject(stream)
            End Using
        Next
    End Sub

#Region "Rules every operation shares"

    Private Function Held(Of T As New)() As T
        Dim entity As Object = Nothing
        If Not _held.TryGetValue(GetType(T), entity) Then
            entity = New T()
            _held(GetType(T)) = entity
        End If
        Return DirectCast(entity, T)
    End Function

    Private Shared Sub CheckSession(ByVal sessionId As Guid)
        If sessionId = Guid.Empty Then
            Throw New FaultException(Of TALMEBEXServiceException)(New TALMEBEXServiceException With {.Message = NoSession}, NoSession)
        End If
    End Sub

    ''' <summary>Logs the refusal as an error-log row under the next error id and returns the fault.</summary>
    Private Function Refuse(ByVal message As String, ByVal sessionId As Guid) As FaultException(Of TALMEBEXServiceException)
        Dim errorId = Advance("Error", 1).LastID
        Dim log = Held(Of ErrorLogSearchResultsDatasetEntity)()
        log.SearchErrorLogsList = If(log.SearchErrorLogsList, {}).Concat({New SearchErrorLogs With {
            .ID = Guid.NewGuid(), .FFIDGrouping = errorId, .ErrorDt = Date.Now, .InsertDt = Date.Now,
            .Description = message, .StackTrace = Environment.StackTrace, .Source = "SystemAdminService",
            .ErrorLogType = "Error", .Status = "New", .Computer = Environment.MachineName,
            .SystemName = "SystemAdmin", .SessionID = sessionId}}).ToArray()
        Return New FaultException(Of TALMEBEXServiceException)(New TALMEBEXServiceException With {.ErrorId = errorId, .Message = message, .Source = "SystemAdminService"}, message)
    End Function

    ''' <summary>Get: the held entity of that type, carrying the caller's session.</summary>
    Private Function GetHeld(Of T As New)(ByVal sessionId As Guid) As T
        CheckSession(sessionId)
        Dim entity As Object = Held(Of T)()
        entity.SessionID = sessionId
        Return DirectCast(entity, T)
    End Function

    ''' <summary>
    ''' Save: holds the sent rows of each list (merged by ID into the held rows when keyed, or when
    ''' a list is not sent at all), drops the rows in the matching *DeletedList, clears isNew and
    ''' isChanged and returns what is now stored.
    ''' </summary>
    Private Function Save(Of T As New)(ByVal entity As T, Optional ByVal keyed As Boolean = False) As T
        Dim sessionId As Guid = CObj(entity).SessionID
        CheckSession(sessionId)
        Dim heldEntity = Held(Of T)()
        For Each list In GetType(T).GetProperties().Where(Function(p) p.PropertyType.IsArray AndAlso p.Name.EndsWith("List") AndAlso Not p.Name.EndsWith("DeletedList"))
            Dim sentValue = list.GetValue(entity, Nothing)
            Dim sent = AsRows(sentValue)
            Dim deleted = AsRows(GetType(T).GetProperty(list.Name.Substring(0, list.Name.Length - 4) & "DeletedList").GetValue(entity, Nothing))
            Dim kept = If(keyed OrElse sentValue Is Nothing, AsRows(list.GetValue(heldEntity, Nothing)), {}).Where(Function(r) Not sent.Any(Function(s) s.ID.Equals(r.ID)))
            Dim rows = kept.Concat(sent).Where(Function(r) Not deleted.Any(Function(d) d.ID.Equals(r.ID))).ToArray()
            For Each row In rows
                row.isNew = False
                row.isChanged = False
            Next
            Dim typed = Array.CreateInstance(list.PropertyType.GetElementType(), rows.Length)
            Array.Copy(rows, typed, rows.Length)
            list.SetValue(heldEntity, typed, Nothing)
        Next
        CObj(heldEntity).SessionID = sessionId
        Return heldEntity
    End Function

    Private Shared Function AsRows(ByVal list As Object) As Object()
        Return If(list Is Nothing, New Object() {}, DirectCast(list, Array).Cast(Of Object)().ToArray())
    End Function

    Private Function Find(Of TRow)(ByVal rows As TRow(), ByVal id As Guid, ByVal what As String, ByVal sessionId As Guid) As TRow
        For Each row As Object In If(rows, {})
            If row.ID.Equals(id) Then Return DirectCast(row, TRow)
        Next
        Throw Refuse(String.Format("No {0} has the ID {1}.", what, id), sessionId)
    End Function

    ''' <summary>A new row of TTarget with the values of the source's properties of the same name and type.</summary>
    Private Shared Function MapTo(Of TTarget As New)(ByVal source As Object) As TTarget
        Dim target As New TTarget()
        For Each targetProperty In GetType(TTarget).GetProperties().Where(Function(p) p.CanWrite)
            Dim sourceProperty = source.GetType().GetProperty(targetProperty.Name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If sourceProperty IsNot Nothing AndAlso sourceProperty.PropertyType Is targetProperty.PropertyType Then
                targetProperty.SetValue(target, sourceProperty.GetValue(source, Nothing), Nothing)
            End If
        Next
        Return target
    End Function

    ''' <summary>Search filters: Nothing or "" matches everything; names match by "contains".</summary>
    Private Shared Function Matches(ByVal filter As String, ByVal value As String, Optional ByVal contains As Boolean = False) As Boolean
        If String.IsNullOrEmpty(filter) Then Return True
        If value Is Nothing Then Return False
        If contains Then Return value.IndexOf(filter, StringComparison.OrdinalIgnoreCase) >= 0
        Return String.Equals(filter, value, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>Date ranges are inclusive; a bound given as Nothing is open.</summary>
    Private Shared Function InRange(ByVal value As Date?, ByVal first As Date?, ByVal last As Date?) As Boolean
        If first.HasValue AndAlso Not (value.HasValue AndAlso value.Value >= first.Value) Then Return False
        If last.HasValue AndAlso Not (value.HasValue AndAlso value.Value <= last.Value) Then Return False
        Return True
    End Function

    ''' <summary>A date and a time of day given apart, as one moment.</summary>
    Private Shared Function Combine(ByVal day As Date?, ByVal time As Date?, ByVal defaultTime As TimeSpan) As Date?
        If Not day.HasValue Then Return Nothing
        Return day.Value.Date + If(time.HasValue, time.Value.TimeOfDay, defaultTime)
    End Function

    ''' <summary>Get<Kind>ForwardFacingID: that kind's row, advanced by one.</summary>
    Private Function NextForwardFacingID(ByVal sessionId As Guid, ByVal kind As String) As ForwardFacingIDDatasetEntity
        CheckSession(sessionId)
        Return New ForwardFacingIDDatasetEntity With {.SessionID = sessionId, .ForwardFacingIDList = {Advance(kind, 1)}}
    End Function

    ''' <summary>Advances the LastID of that kind's forward-facing id row by count and returns the row.</summary>
    Private Function Advance(ByVal kind As String, ByVal count As Integer) As ForwardFacingID
        Dim row = If(Held(Of ForwardFacingIDDatasetEntity)().ForwardFacingIDList, {}).First(Function(r) r.Name = kind)
        row.LastID += count
        Return row
    End Function

#End Region

#Region "Gets and saves of whole entities"

    Public Function GetCacheConfigs(ByVal sessionId As Guid) As CacheConfigDatasetEntity Implements ISystemAdminService.GetCacheConfigs
        Return GetHeld(Of CacheConfigDatasetEntity)(sessionId)
    End Function

    Public Function SaveCacheConfig(ByVal entity As CacheConfigDatasetEntity) As CacheConfigDatasetEntity Implements ISystemAdminService.SaveCacheConfig
        Return Save(entity)
    End Function

    Public Function GetErrorMessages(ByVal sessionId As Guid) As ErrorMessagesDatasetEntity Implements ISystemAdminService.GetErrorMessages
        Return GetHeld(Of ErrorMessagesDatasetEntity)(sessionId)
    End Function

    Public Function SaveErrorMessages(ByVal entity As ErrorMessagesDatasetEntity) As ErrorMessagesDatasetEntity Implements ISystemAdminService.SaveErrorMessages
        Return Save(entity)
    End Function

    Public Function GetListManagement(ByVal sessionId As Guid) As ListManagementDatasetEntity Implements ISystemAdminService.GetListManagement
        Return GetHeld(Of ListManagementDatasetEntity)(sessionId)
    End Function

    Public Function SaveListManagement(ByVal entity As ListManagementDatasetEntity) As ListManagementDatasetEntity Implements ISystemAdminService.SaveListManagement
        Return Save(entity)
    End Function

    Public Function GetMessages(ByVal sessionId As Guid) As MessagesEntity Implements ISystemAdminService.GetMessages
        Return GetHeld(Of MessagesEntity)(sessionId)
    End Function

    Public Function SaveMessages(ByVal entity As MessagesEntity) As MessagesEntity Implements ISystemAdminService.SaveMessages
        Return Save(entity)
    End Function

    Public Function GetSecurity(ByVal sessionId As Guid) As SecurityDatasetEntity Implements ISystemAdminService.GetSecurity
        Return GetHeld(Of SecurityDatasetEntity)(sessionId)
    End Function

    Public Function SaveSecurity(ByVal entity As SecurityDatasetEntity) As SecurityDatasetEntity Implements ISystemAdminService.SaveSecurity
        Return Save(entity)
    End Function

    Public Function GetSystemParameters(ByVal sessionId As Guid) As SystemParametersEntity Implements ISystemAdminService.GetSystemParameters
        Return GetHeld(Of SystemParametersEntity)(sessionId)
    End Function

    Public Function SaveSystemParameters(ByVal entity As SystemParametersEntity) As SystemParametersEntity Implements ISystemAdminService.SaveSystemParameters
        Return Save(entity)
    End Function

    Public Function GetUIImages(ByVal sessionId As Guid) As UIImagesDatasetEntity Implements ISystemAdminService.GetUIImages
        Return GetHeld(Of UIImagesDatasetEntity)(sessionId)
    End Function

    Public Function SaveUIImages(ByVal entity As UIImagesDatasetEntity) As UIImagesDatasetEntity Implements ISystemAdminService.SaveUIImages
        Return Save(entity)
    End Function

    Public Function GetUITemplates(ByVal sessionId As Guid) As UITemplatesDatasetEntity Implements ISystemAdminService.GetUITemplates
        Return GetHeld(Of UITemplatesDatasetEntity)(sessionId)
    End Function

    Public Function SaveUITemplates(ByVal entity As UITemplatesDatasetEntity) As UITemplatesDatasetEntity Implements ISystemAdminService.SaveUITemplates
        Return Save(entity)
    End Function

    Public Function GetFoodRule(ByVal sessionId As Guid) As FoodRulesDatasetEntity Implements ISystemAdminService.GetFoodRule
        Return GetHeld(Of FoodRulesDatasetEntity)(sessionId)
    End Function

    Public Function SaveFoodRule(ByVal entity As FoodRulesDatasetEntity) As FoodRulesDatasetEntity Implements ISystemAdminService.SaveFoodRule
        Return Save(entity)
    End Function

    Public Function GetSynchAdmin(ByVal sessionId As Guid) As SynchAdminDatasetEntity Implements ISystemAdminService.GetSynchAdmin
        Return GetHeld(Of SynchAdminDatasetEntity)(sessionId)
    End Function

    Public Function SaveSynchAdmin(ByVal entity As SynchAdminDatasetEntity) As SynchAdminDatasetEntity Implements ISystemAdminService.SaveSynchAdmin
        Return Save(entity)
    End Function

    Public Function GetBroadcastMessage(ByVal sessionId As Guid) As BroadcastMessageDatasetEntity Implements ISystemAdminService.GetBroadcastMessage
        Return GetHeld(Of BroadcastMessageDatasetEntity)(sessionId)
    End Function

    Public Function SaveBroadcastMessage(ByVal entity As BroadcastMessageDatasetEntity) As BroadcastMessageDatasetEntity Implements ISystemAdminService.SaveBroadcastMessage
        Return Save(entity)
    End Function

    Public Function GetSignatureCapture(ByVal sessionId As Guid) As SignatureCaptureDataSetEntity Implements ISystemAdminService.GetSignatureCapture
        Return GetHeld(Of SignatureCaptureDataSetEntity)(sessionId)
    End Function

    Public Function SaveSignatureCapture(ByVal entity As SignatureCaptureDataSetEntity) As SignatureCaptureDataSetEntity Implements ISystemAdminService.SaveSignatureCapture
        Return Save(entity)
    End Function

    Public Function SaveEBTMessageLogs(ByVal entity As EBTMessageLogDatasetEntity) As EBTMessageLogDatasetEntity Implements ISystemAdminService.SaveEBTMessageLogs
        Return Save(entity)
    End Function

    Public Function GetEBTOnlineFileSequenceNumbers(ByVal sessionId As Guid) As EBTOnlineFileSequenceEntity Implements ISystemAdminService.GetEBTOnlineFileSequenceNumbers
        Return GetHeld(Of EBTOnlineFileSequenceEntity)(sessionId)
    End Function

    Public Function SaveEBTOnlineFileSequenceNumbers(ByVal entity As EBTOnlineFileSequenceEntity) As EBTOnlineFileSequenceEntity Implements ISystemAdminService.SaveEBTOnlineFileSequenceNumbers
        Return Save(entity)
    End Function

    Public Function GetLocalAgencies(ByVal sessionId As Guid) As LocalAgenciesEntity Implements ISystemAdminService.GetLocalAgencies
        Return GetHeld(Of LocalAgenciesEntity)(sessionId)
    End Function

    Public Function SaveLocalAgencies(ByVal entity As LocalAgenciesEntity) As LocalAgenciesEntity Implements ISystemAdminService.SaveLocalAgencies
        Return Save(entity, keyed:=True)
    End Function

    Public Function SaveLocalAgency(ByVal id As Guid, ByVal entity As LocalAgenciesEntity) As LocalAgenciesEntity Implements ISystemAdminService.SaveLocalAgency
        Return Save(entity, keyed:=True)
    End Function

    Public Function SaveClinics(ByVal id As Guid, ByVal entity As ClinicsDatasetEntity) As ClinicsDatasetEntity Implements ISystemAdminService.SaveClinics
        Return Save(entity, keyed:=True)
    End Function

    Public Function GetAllUsers(ByVal sessionId As Guid) As UserDatasetEntity Implements ISystemAdminService.GetAllUsers
        Return GetHeld(Of UserDatasetEntity)(sessionId)
    End Function

    Public Function SaveUser(ByVal id As Guid, ByVal entity As UserDatasetEntity) As UserDatasetEntity Implements ISystemAdminService.SaveUser
        Return Save(entity, keyed:=True)
    End Function

    Public Function GetAllStates(ByVal sessionId As Guid) As AdminUtilityDatasetEntity Implements ISystemAdminService.GetAllStates
        Return GetHeld(Of AdminUtilityDatasetEntity)(sessionId)
    End Function

    Public Function GetPeerGroups(ByVal sessionId As Guid) As PeerGroupReadOnlyDatasetEntity Implements ISystemAdminService.GetPeerGroups
        Return GetHeld(Of PeerGroupReadOnlyDatasetEntity)(sessionId)
    End Function

    Public Function GetEBTMessageTypesReadOnly(ByVal sessionId As Guid) As EBTMessageTypeReadOnlyDatasetEntity Implements ISystemAdminService.GetEBTMessageTypesReadOnly
        Return GetHeld(Of EBTMessageTypeReadOnlyDatasetEntity)(sessionId)
    End Function

    ''' <summary>The stand-in issues no authorization keys, so none is ever stored.</summary>
    Public Function GetAuthorizationKeys(ByVal sessionId As Guid) As AuthorizationKeysDataSetEntity Implements ISystemAdminService.GetAuthorizationKeys
        Return GetHeld(Of AuthorizationKeysDataSetEntity)(sessionId)
    End Function

#End Region

#Region "New rows and keyed gets"

    Public Function GetNewClinics(ByVal sessionId As Guid) As ClinicsDatasetEntity Implements ISystemAdminService.GetNewClinics
        CheckSession(sessionId)
        Return New ClinicsDatasetEntity With {.SessionID = sessionId, .ClinicList = {New Clinic With {.ID = Guid.NewGuid(), .isNew = True}}}
    End Function

    Public Function GetNewLocalAgency(ByVal sessionId As Guid) As LocalAgenciesEntity Implements ISystemAdminService.GetNewLocalAgency
        CheckSession(sessionId)
        Return New LocalAgenciesEntity With {.SessionID = sessionId, .LocalAgencyList = {New LocalAgency With {.ID = Guid.NewGuid(), .isNew = True}}}
    End Function

    Public Function GetNewUser(ByVal sessionId As Guid) As UserDatasetEntity Implements ISystemAdminService.GetNewUser
        CheckSession(sessionId)
        Return New UserDatasetEntity With {.SessionID = sessionId, .StaffPersonList = {New StaffPerson With {.ID = Guid.NewGuid(), .isNew = True}}}
    End Function

    Public Function GetClinics(ByVal sessionId As Guid, ByVal id As Guid) As ClinicsDatasetEntity Implements ISystemAdminService.GetClinics
        CheckSession(sessionId)
        Return New ClinicsDatasetEntity With {.SessionID = sessionId, .ClinicList = {Find(Held(Of ClinicsDatasetEntity)().ClinicList, id, "clinic", sessionId)}}
    End Function

    Public Function GetLocalAgency(ByVal sessionId As Guid, ByVal id As Guid) As LocalAgenciesEntity Implements ISystemAdminService.GetLocalAgency
        CheckSession(sessionId)
        Return New LocalAgenciesEntity With {.SessionID = sessionId, .LocalAgencyList = {Find(Held(Of LocalAgenciesEntity)().LocalAgencyList, id, "local agency", sessionId)}}
    End Function

    Public Function GetUser(ByVal sessionId As Guid, ByVal id As Guid) As UserDatasetEntity Implements ISystemAdminService.GetUser
        CheckSession(sessionId)
        Return New UserDatasetEntity With {.SessionID = sessionId, .StaffPersonList = {Find(Held(Of UserDatasetEntity)().StaffPersonList, id, "user", sessionId)}}
    End Function

    Public Function GetSignatureCaptureByBenefitFamily(ByVal sessionId As Guid, ByVal benefitFamilyID As Guid) As SignatureCaptureDataSetEntity Implements ISystemAdminService.GetSignatureCaptureByBenefitFamily
        CheckSession(sessionId)
        Return New SignatureCaptureDataSetEntity With {.SessionID = sessionId, .SignatureImageList = If(Held(Of SignatureCaptureDataSetEntity)().SignatureImageList, {}).Where(Function(s) s.BFam_ID = benefitFamilyID).ToArray()}
    End Function

    Public Function GetActiveSessionReadOnly(ByVal sessionId As Guid, ByVal userID As String) As ActiveSessionReadOnlyDatasetEntity Implements ISystemAdminService.GetActiveSessionReadOnly
        CheckSession(sessionId)
        Dim stored = Held(Of ActiveSessionReadOnlyDatasetEntity)()
        Return New ActiveSessionReadOnlyDatasetEntity With {.SessionID = sessionId, .ActiveSessionHeaderList = stored.ActiveSessionHeaderList,
            .ActiveSessionReadOnlyList = If(stored.ActiveSessionReadOnlyList, {}).Where(Function(s) Matches(userID, s.UserID)).ToArray()}
    End Function

    Public Function GetActiveSession(ByVal sessionId As Guid, ByVal userID As String) As ActiveSessionDatasetEntity Implements ISystemAdminService.GetActiveSession
        Return New ActiveSessionDatasetEntity With {.SessionID = sessionId, .ActiveSessionList = GetActiveSessionReadOnly(sessionId, userID).ActiveSessionReadOnlyList.Select(Function(s) MapTo(Of ActiveSession)(s)).ToArray()}
    End Function

    Public Function GetUnappliedDeltas(ByVal sessionId As Guid, ByVal datasetName As String) As UnappliedDeltaDatasetEntity Implements ISystemAdminService.GetUnappliedDeltas
        CheckSession(sessionId)
        Return New UnappliedDeltaDatasetEntity With {.SessionID = sessionId, .LaptopDiffgramList = If(Held(Of UnappliedDeltaDatasetEntity)().LaptopDiffgramList, {}).Where(Function(d) d.DatasetNm = datasetName).ToArray()}
    End Function

    Public Function SaveUnappliedDeltas(ByVal datasetName As String, ByVal entity As UnappliedDeltaDatasetEntity) As UnappliedDeltaDatasetEntity Implements ISystemAdminService.SaveUnappliedDeltas
        CheckSession(entity.SessionID)
        Dim stored = Held(Of UnappliedDeltaDatasetEntity)()
        Dim removed = If(entity.LaptopDiffgramDeletedList, {}).Select(Function(d) d.ID).ToList()
        stored.LaptopDiffgramList = If(stored.LaptopDiffgramList, {}).Where(Function(d) Not (d.DatasetNm = datasetName AndAlso removed.Contains(d.ID))).ToArray()
        Return GetUnappliedDeltas(entity.SessionID, datasetName)
    End Function

    ''' <summary>Carries no session, so it is not checked.</summary>
    Public Function SaveDisconnectedDiffgram(ByVal delta As SALaptopDiffgram) As Boolean Implements ISystemAdminService.SaveDisconnectedDiffgram
        Dim row = MapTo(Of LaptopDiffgram)(delta)
        If row.ID = Guid.Empty Then row.ID = Guid.NewGuid()
        Dim stored = Held(Of UnappliedDeltaDatasetEntity)()
        stored.LaptopDiffgramList = If(stored.LaptopDiffgramList, {}).Concat({row}).ToArray()
        Return True
    End Function

    Public Function GetSystemMessages(ByVal sessionId As Guid, ByVal businessArea As String) As MessagesReadOnlyDatasetEntity Implements ISystemAdminService.GetSystemMessages
        CheckSession(sessionId)
        Dim messages = If(Held(Of MessagesEntity)().MessageList, {}).Where(Function(m) Matches(businessArea, m.BusinessServiceCd))
        Return New MessagesReadOnlyDatasetEntity With {.SessionID = sessionId, .MessageReadOnlyList = messages.Select(
            Function(m)
                Dim row = MapTo(Of MessageReadOnly)(m)
                row.Category = m.CategoryCd
                row.PostedDate = m.PostedDt.ToString("d")
                Return row
            End Function).ToArray()}
    End Function

    ''' <summary>The broadcast messages whose start has come and whose end, if any, has not passed.</summary>
    Public Function DisplayBroadCastMessage(ByVal sessionId As Guid) As BroadcastMessageReadOnlyDatasetEntity Implements ISystemAdminService.DisplayBroadCastMessage
        CheckSession(sessionId)
        Dim now = DateTimeOffset.Now
        Return New BroadcastMessageReadOnlyDatasetEntity With {.SessionID = sessionId, .BroadcastMessageReadOnlyList = If(Held(Of BroadcastMessageDatasetEntity)().BroadcastMessageList, {}).
            Where(Function(m) m.StartDtTm <= now AndAlso (Not m.EndDtTm.HasValue OrElse m.EndDtTm.Value >= now)).Select(Function(m) MapTo(Of BroadcastMessageReadOnly)(m)).ToArray()}
    End Function

    ''' <summary>The counties holding that zip code (with only its zip rows), and its states and cities.</summary>
    Public Function GetZipCodeLookUp(ByVal sessionId As Guid, ByVal zipCode As Integer) As ZipCodeLookUpDatasetEntity Implements ISystemAdminService.GetZipCodeLookUp
        CheckSession(sessionId)
        Dim stored = Held(Of ZipCodeLookUpDatasetEntity)()
        Dim counties = If(stored.CountyList, {}).Where(Function(c) If(c.ZipcodeList, {}).Any(Function(z) z.ZIPCODE = zipCode)).Select(
            Function(c)
                Dim county = MapTo(Of County)(c)
                county.ZipcodeList = c.ZipcodeList.Where(Function(z) z.ZIPCODE = zipCode).ToArray()
                Return county
            End Function).ToArray()
        Dim zips = counties.SelectMany(Function(c) c.ZipcodeList).ToList()
        Return New ZipCodeLookUpDatasetEntity With {.SessionID = sessionId, .CountyList = counties,
            .StateList = If(stored.StateList, {}).Where(Function(s) zips.Any(Function(z) z.State_ID = s.ID)).ToArray(),
            .CityList = If(stored.CityList, {}).Where(Function(c) zips.Any(Function(z) z.City_ID.HasValue AndAlso z.City_ID.Value = c.ID)).ToArray()}
    End Function

#End Region

#Region "Searches"

    ''' <summary>A clinic's status is "A" (active) until its StatusEndDt has passed, then "I".</summary>
    Public Function SearchClinic(ByVal sessionId As Guid, ByVal clinicId As Nullable(Of Integer), ByVal clinicName As String, ByVal localAgencyId As Nullable(Of Short), ByVal status As String) As ClinicSearchResultsDatasetEntity Implements ISystemAdminService.SearchClinic
        CheckSession(sessionId)
        Dim clinics = If(Held(Of ClinicsDatasetEntity)().ClinicList, {}).Where(Function(c) _
            (Not clinicId.HasValue OrElse c.FFClinicID = clinicId.Value) AndAlso Matches(clinicName, c.Name, contains:=True) AndAlso
            (Not localAgencyId.HasValue OrElse c.FFLocalAgencyID = localAgencyId.Value) AndAlso
            Matches(status, If(c.StatusEndDt.HasValue AndAlso c.StatusEndDt.Value < DateTimeOffset.Now, "I", "A")))
        Return New ClinicSearchResultsDatasetEntity With {.SessionID = sessionId, .ClinicSearchList = clinics.Select(Function(c) MapTo(Of ClinicSearch)(c)).ToArray()}
    End Function

    Public Function SearchLocalAgency(ByVal sessionId As Guid, ByVal agencyName As String, ByVal agencyId As Nullable(Of Short), ByVal status As String) As LocalAgencySearchResultsDatasetEntity Implements ISystemAdminService.SearchLocalAgency
        CheckSession(sessionId)
        Dim agencies = If(Held(Of LocalAgenciesEntity)().LocalAgencyList, {}).Where(Function(a) _
            Matches(agencyName, a.Name, contains:=True) AndAlso (Not agencyId.HasValue OrElse a.FFLocalAgencyID = agencyId.Value) AndAlso Matches(status, a.Status))
        Return New LocalAgencySearchResultsDatasetEntity With {.SessionID = sessionId, .LocalAgencySearchList = agencies.Select(Function(a) MapTo(Of LocalAgencySearch)(a)).ToArray()}
    End Function

    ''' <summary>Searches the held users; a user belongs to the local agencies of its UserClinics rows.</summary>
    Public Function SearchStaffPersons(ByVal sessionId As Guid, ByVal userId As String, ByVal firstName As String, ByVal lastName As String, ByVal localAgencyId As Nullable(Of Integer)) As UserSearchResultsDatasetEntity Implements ISystemAdminService.SearchStaffPersons
        CheckSession(sessionId)
        Dim users = If(Held(Of UserDatasetEntity)().StaffPersonList, {}).Where(Function(u) _
            Matches(userId, u.UserID) AndAlso Matches(firstName, u.FirstName, contains:=True) AndAlso Matches(lastName, u.LastName, contains:=True) AndAlso
            (Not localAgencyId.HasValue OrElse If(u.UserClinicsList, {}).Any(Function(c) c.FFLocalAgencyID = localAgencyId.Value)))
        Return New UserSearchResultsDatasetEntity With {.SessionID = sessionId, .StaffPersonSearchResultList = users.Select(
            Function(u)
                Dim row = MapTo(Of StaffPersonSearchResult)(u)
                row.LockedIn = u.PWLockedIn
                row.LocalAgencies = String.Join(", ", If(u.UserClinicsList, {}).Select(Function(c) c.FFLocalAgencyID).Distinct())
                Return row
            End Function).ToArray()}
    End Function

    ''' <summary>
    ''' The error-log rows carry no clinic, so clinicId filters nothing; groupingId is the ErrorId
    ''' that a refusal sent.
    ''' </summary>
    Public Function SearchErrorLogs(ByVal sessionId As Guid, ByVal groupingId As Nullable(Of Integer), ByVal userId As String, ByVal clinicId As Nullable(Of Guid), ByVal startDate As Nullable(Of Date), ByVal endDate As Nullable(Of Date), ByVal computerName As String, ByVal dbSource As String) As ErrorLogSearchResultsDatasetEntity Implements ISystemAdminService.SearchErrorLogs
        CheckSession(sessionId)
        Return New ErrorLogSearchResultsDatasetEntity With {.SessionID = sessionId, .SearchErrorLogsList = If(Held(Of ErrorLogSearchResultsDatasetEntity)().SearchErrorLogsList, {}).Where(Function(e) _
            (Not groupingId.HasValue OrElse e.FFIDGrouping = groupingId.Value) AndAlso Matches(userId, e.UserID) AndAlso InRange(e.ErrorDt, startDate, endDate) AndAlso
            Matches(computerName, e.Computer, contains:=True) AndAlso Matches(dbSource, e.DBSource)).ToArray()}
    End Function

    Public Function SearchSynchLog(ByVal sessionId As Guid, ByVal startDate As Nullable(Of Date), ByVal endDate As Nullable(Of Date)) As SynchLogResultDatasetEntity Implements ISystemAdminService.SearchSynchLog
        CheckSession(sessionId)
        Dim stored = Held(Of SynchLogResultDatasetEntity)()
        Return New SynchLogResultDatasetEntity With {.SessionID = sessionId, .OpenClinicList = stored.OpenClinicList,
            .SynchLogResultList = If(stored.SynchLogResultList, {}).Where(Function(s) InRange(s.SynchStartDt, startDate, endDate)).ToArray()}
    End Function

    Public Function SearchBatchLog(ByVal sessionId As Guid, ByVal batchCd As String, ByVal startDate As Nullable(Of Date), ByVal startTime As Nullable(Of Date), ByVal endDate As Nullable(Of Date), ByVal endTime As Nullable(Of Date)) As BatchLogResultDatasetEntity Implements ISystemAdminService.SearchBatchLog
        CheckSession(sessionId)
        Dim first = Combine(startDate, startTime, TimeSpan.Zero)
        Dim last = Combine(endDate, endTime, New TimeSpan(23, 59, 59))
        Return New BatchLogResultDatasetEntity With {.SessionID = sessionId, .BatchLogResultList = If(Held(Of BatchLogResultDatasetEntity)().BatchLogResultList, {}).
            Where(Function(b) Matches(batchCd, b.BatchCd) AndAlso InRange(b.InsertDt, first, last)).ToArray()}
    End Function

    ''' <summary>
    ''' Message logs in the range, of that economic unit (0 for all), of the given message types and
    ''' disposition statuses (none given: all), at most maxItems of them (0 for all).
    ''' </summary>
    Public Function GetEBTMessageLogs(ByVal sessionId As Guid, ByVal startdt As Date, ByVal starttm As Date, ByVal endDt As Date, ByVal endTm As Date, ByVal economicUnitNr As Integer, ByVal messageTypes() As String, ByVal statuses() As String, ByVal maxItems As Integer) As EBTMessageLogReadOnlyDatasetEntity Implements ISystemAdminService.GetEBTMessageLogs
        CheckSession(sessionId)
        Dim first = Combine(startdt, starttm, TimeSpan.Zero)
        Dim last = Combine(endDt, endTm, TimeSpan.Zero)
        Dim logs = If(Held(Of EBTMessageLogReadOnlyDatasetEntity)().EBTMessageLogList, {}).Where(Function(l) _
            InRange(l.EBTMessageDt.DateTime, first, last) AndAlso (economicUnitNr = 0 OrElse l.EconomicUnitNr = economicUnitNr) AndAlso
            (messageTypes Is Nothing OrElse messageTypes.Length = 0 OrElse messageTypes.Contains(l.EBTMessageTypeCd)) AndAlso
            (statuses Is Nothing OrElse statuses.Length = 0 OrElse statuses.Contains(l.DispositionCd)))
        Return New EBTMessageLogReadOnlyDatasetEntity With {.SessionID = sessionId, .EBTMessageLogList = If(maxItems > 0, logs.Take(maxItems), logs).ToArray()}
    End Function

#End Region

#Region "Numbers, errors, transfers, mail and the session check"

    Public Function GetFamilyForwardFacingID(ByVal sessionId As Guid) As ForwardFacingIDDatasetEntity Implements ISystemAdminService.GetFamilyForwardFacingID
        Return NextForwardFacingID(sessionId, "Family")
    End Function

    Public Function GetMemberForwardFacingID(ByVal sessionId As Guid) As ForwardFacingIDDatasetEntity Implements ISystemAdminService.GetMemberForwardFacingID
        Return NextForwardFacingID(sessionId, "Member")
    End Function

    Public Function GetErrorForwardFacingID(ByVal sessionId As Guid) As ForwardFacingIDDatasetEntity Implements ISystemAdminService.GetErrorForwardFacingID
        Return NextForwardFacingID(sessionId, "Error")
    End Function

    Public Function GetFIForwardFacingID(ByVal sessionId As Guid) As ForwardFacingIDDatasetEntity Implements ISystemAdminService.GetFIForwardFacingID
        Return NextForwardFacingID(sessionId, "FI")
    End Function

    ''' <summary>Reserves numRequested FI numbers and returns the first of them.</summary>
    Public Function GetFINumber(ByVal sessionId As Guid, ByVal numRequested As Byte) As Integer Implements ISystemAdminService.GetFINumber
        CheckSession(sessionId)
        Return Advance("FI", numRequested).LastID - numRequested + 1
    End Function

    ''' <summary>The UTF-8 text of that error-log row: its description, then its stack trace.</summary>
    Public Function GetTheError(ByVal sessionId As Guid, ByVal errorId As Integer) As Byte() Implements ISystemAdminService.GetTheError
        CheckSession(sessionId)
        Dim row = If(Held(Of ErrorLogSearchResultsDatasetEntity)().SearchErrorLogsList, {}).FirstOrDefault(Function(e) e.FFIDGrouping = errorId)
        If row Is Nothing Then Throw Refuse("No error has the ID " & errorId & ".", sessionId)
        Return Encoding.UTF8.GetBytes(row.Description & Environment.NewLine & row.StackTrace)
    End Function

    ''' <summary>Moves the family rows of the old clinic to the new one.</summary>
    Public Sub TransferClinicFamilies(ByVal sessionId As Guid, ByVal oldClinicId As Guid, ByVal newClinicId As Guid, ByVal stfpID As Guid) Implements ISystemAdminService.TransferClinicFamilies
        CheckSession(sessionId)
        Dim clinics = Held(Of ClinicsDatasetEntity)().ClinicList
        Dim oldClinic = Find(clinics, oldClinicId, "clinic", sessionId)
        Dim newClinic = Find(clinics, newClinicId, "clinic", sessionId)
        Dim moved = If(oldClinic.FamilyClinicList, {})
        For Each family In moved
            family.Cln_ID = newClinicId
            family.ModifyStfpID = stfpID
            family.ModifyDt = Date.Now
        Next
        newClinic.FamilyClinicList = If(newClinic.FamilyClinicList, {}).Concat(moved).ToArray()
        oldClinic.FamilyClinicList = {}
    End Sub

    ''' <summary>Writes the message to the pickup folder set by the appSetting "MailPickupFolder".</summary>
    Public Function SendEmail(ByVal emailMessage As EMailMessage) As Boolean Implements ISystemAdminService.SendEmail
        CheckSession(emailMessage.SessionId)
        Dim folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("MailPickupFolder"))
        Directory.CreateDirectory(folder)
        Using mail As New MailMessage() With {.From = New MailAddress(emailMessage.FromAddress), .Subject = emailMessage.Subject, .Body = emailMessage.Body},
              smtp As New SmtpClient() With {.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory, .PickupDirectoryLocation = folder}
            For Each address In emailMessage.ToAddresses
                mail.To.Add(address)
            Next
            smtp.Send(mail)
        End Using
        Return True
    End Function

    ''' <summary>The machine that answered and the address of the endpoint that took the call.</summary>
    Public Function GetMyRunner() As String Implements ISystemAdminService.GetMyRunner
        Return Environment.MachineName & " at " & OperationContext.Current.EndpointDispatcher.EndpointAddress.Uri.ToString()
    End Function

    Public Function IsMySessionGood(ByVal sessionId As Guid) As Boolean Implements ISystemAdminService.IsMySessionGood
        CheckSession(sessionId)
        Return True
    End Function

    Public Function GetAuthorizationKeyMessage(ByVal sessionId As Guid, ByVal clinicFFID As Nullable(Of Integer), ByVal agencyFFID As Nullable(Of Integer)) As String Implements ISystemAdminService.GetAuthorizationKeyMessage
        CheckSession(sessionId)
        Throw Refuse("The stand-in back end issues no authorization keys.", sessionId)
    End Function

    Public Function GetNDTAuthorizationKey(ByVal sessionId As Guid, ByVal agencyFFID As Integer, ByVal clinicFFID As Integer) As String Implements ISystemAdminService.GetNDTAuthorizationKey
        CheckSession(sessionId)
        Throw Refuse("The stand-in back end issues no authorization keys.", sessionId)
    End Function

#End Region

#Region "Operations no proxy method calls"

    Public Function GetLogin(ByVal sessionId As Guid, ByVal userID As String) As LoginDatasetEntity Implements ISystemAdminService.GetLogin
        Throw New NotSupportedException()
    End Function

    Public Function SaveActiveSession(ByVal entity As ActiveSessionDatasetEntity, ByVal userID As String) As ActiveSessionDatasetEntity Implements ISystemAdminService.SaveActiveSession
        Throw New NotSupportedException()
    End Function

    Public Function PerformNDTValidationChecks(ByVal sessionId As Guid, ByVal agencyID As Short, ByVal clinicID As Short, ByVal isNDT As Boolean) As NDTValidationResults Implements ISystemAdminService.PerformNDTValidationChecks
        Throw New NotSupportedException()
    End Function

    Public Function SetDisconnectedOrNDTServer(ByVal sessionId As Guid, ByVal agencyID As Short, ByVal clinicID As Short, ByVal isActive As Boolean, ByVal isNDT As Boolean, ByVal schedOffset As String, ByVal computername As String) As NDTValidationResults Implements ISystemAdminService.SetDisconnectedOrNDTServer
        Throw New NotSupportedException()
    End Function

    Public Function GetAllAuthorizationKeys(ByVal sessionId As Guid) As Integer Implements ISystemAdminService.GetAllAuthorizationKeys
        Throw New NotSupportedException()
    End Function

    Public Function RefreshSyncList(ByVal sessionId As Guid, ByVal fromDt As Date, ByVal toDt As Date) As Integer Implements ISystemAdminService.RefreshSyncList
        Throw New NotSupportedException()
    End Function

    Public Function GetSyncLogDetailsAndErrors(ByVal sessionId As Guid, ByVal syncID As String, ByVal getEvents As Boolean, ByVal getErrors As Boolean) As Integer Implements ISystemAdminService.GetSyncLogDetailsAndErrors
        Throw New NotSupportedException()
    End Function

#End Region

End Class
