' Forwards cache configuration, local agency, clinic and list management requests to a
' SystemAdminServiceClient and handles its failures. Each public method builds a new client over
' _endPoint inside a Using block and attaches a session id. Read methods send the session as an
' argument, and save methods write it into the entity's SessionID. The session comes from the work
' item's "SessionID" item, which is the state these methods share. A typed fault whose message is
' "Session does not exist" sets "SetForLoginAgain" on the root work item, runs the authentication
' service, and calls the same method again so the retry reads whatever session the login stored.
' Other failures go to ReThrowException, and for non-fault exceptions its MsgBoxResult chooses
' between doing nothing, calling again, or CloseApplication.
#Region "Namespaces"

Imports System.ServiceModel
Imports Microsoft.Practices.CompositeUI.Services
Imports TALMEBEX.Services.Base.BusinessObjects
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects

#End Region

Namespace SystemAdminProxyService

    Partial Public Class SystemAdminProxyService

        Implements ISystemAdminProxyService, IDisposable

#Region "Member Variables"

#End Region


        ''' <summary>
        ''' Gets the list of cache configurations from the backend
        ''' </summary>
        ''' <returns>CacheConfigEntity </returns>
        Public Function GetCacheConfigs() As CacheConfigDatasetEntity Implements ISystemAdminProxyService.GetCacheConfigs

            ' If the work item has no "SessionID" item, sId stays at its default value and the call
            ' still goes out with it.
            Dim sId As System.Guid
            ' Starts as Nothing. If ReThrowException returns instead of throwing, or returns the
            ' zero value, the caller receives Nothing rather than an empty dataset; the search and
            ' clinic methods below start from a new empty entity instead.
            Dim cacheConfig As CacheConfigDatasetEntity = Nothing

            'Call service and return value
            Try

                ' A new client is created per call, and the Using block disposes it when the block
                ' is left, including when the service call throws, before any Catch body runs.
                Using client As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        ' CType unboxes the stored item; if the SessionID item holds something
                        ' other than a Guid, the cast throws and is handled by the general
                        ' Exception Catch, not the fault handlers.
                        sId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If


                    ' A typed TALMEBEXServiceException fault from this call goes to the first
                    ' Catch, which must stay ahead of the plain FaultException Catch because
                    ' FaultException(Of T) derives from FaultException.
                    cacheConfig = client.GetCacheConfigs(sId)

                End Using


            Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                ' Only this text, compared case-insensitively under the current culture, triggers
                ' re-login: "session does not exist" matches, while "Session does not exist." with
                ' a trailing period goes to ReThrowException.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' The flag goes on the root work item rather than _workitem, and it is added
                    ' before Authenticate is called, so it is already present while authentication
                    ' runs.
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    ' Passing True makes the lookup raise an exception rather than return Nothing
                    ' when no IAuthenticationService is registered.
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    ' The nested call reads SessionID from the work item again, so if login stored
                    ' a new id it is used, and the nested result becomes this call's result; each
                    ' repeat of the same fault nests one more call.
                    cacheConfig = GetCacheConfigs()
                Else
                    ' The return value of ReThrowException is not used here; if it returns
                    ' normally, the method returns cacheConfig as it stood, which is Nothing.
                    ReThrowException(ex)
                End If

            Catch ex As System.ServiceModel.FaultException
                ' Untyped faults and faults carrying any other detail type land here, since all of
                ' them derive from FaultException.
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult
                ' Errors that are not faults, such as a communication failure, a timeout or a bad
                ' SessionID cast, get a MsgBoxResult back, and that result drives recovery.
                result = ReThrowException(ex)
                ' Nothing converts to the enum's zero value, which matches none of the named
                ' MsgBoxResult members (they start at 1 for OK). A zero result does nothing, Retry
                ' calls again, and OK, Cancel, Abort, Ignore, Yes and No all reach
                ' CloseApplication.
                If result = Nothing Then
                    'Dont do a thing
                ElseIf result.Equals(MsgBoxResult.Retry) Then
                    ' Retry repeats the full call: a new client, a new SessionID read and a new
                    ' service request.
                    cacheConfig = GetCacheConfigs()
                Else
                    'Let the application terminate gracefully
                    CloseApplication()
                End If


            Finally
                'Nothing left to do in the finally block for now.
            End Try


            Return cacheConfig


        End Function


        ''' <summary>
        ''' Saves the IDS Cache Expiration
        ''' </summary>
        ''' <param name="entity">CacheConfigEntity</param>
        ''' <remarks></remarks>
        Public Function SaveCacheConfig(ByVal entity As CacheConfigDatasetEntity) As CacheConfigDatasetEntity Implements ISystemAdminProxyService.SaveCacheConfig

            ' The session id is not a separate service argument here; it travels inside the
            ' entity's SessionID property.
            Dim sId As System.Guid
            ' Starts as Nothing, so paths that neither get a service result nor retry return
            ' Nothing.
            Dim cacheConfig As CacheConfigDatasetEntity = Nothing

            'Call service and return value
            Try

                Using client As New SystemAdminServiceClient(_endPoint)
                    ' The null check covers only this copy; with no work item, or no SessionID
                    ' item, the entity is sent with whatever SessionID the caller set.
                    If _workitem IsNot Nothing Then
                        If _workitem.Items.Contains("SessionID") Then
                            sId = CType(_workitem.Items.Get("SessionID"), Guid)

                            ' The caller's entity is changed in place, so after the call the
                            ' object the caller passed carries the work item's session id.
                            If Not entity.SessionID.Equals(sId) Then
                                entity.SessionID = sId
                            End If

                        End If
                    End If

                    ' The method returns the dataset the service sends back, not the entity that
                    ' was passed in.
                    cacheConfig = client.SaveCacheConfig(entity)

                End Using


            Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    ' Reads the session again after Authenticate. If the item is missing, the
                    ' entity gets the default Guid and not the rejected session id.
                    Dim sessionId As System.Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If


                    ' Assigned unconditionally, so the nested call's comparison finds the ids
                    ' equal and leaves the entity alone before sending it.
                    entity.SessionID = sessionId
                    ' The same entity object is resent, so every other value in it goes out
                    ' unchanged.
                    cacheConfig = SaveCacheConfig(entity)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As System.ServiceModel.FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult
                result = ReThrowException(ex)
                If result = Nothing Then
                    'Dont do a thing
                ElseIf result.Equals(MsgBoxResult.Retry) Then
                    ' The nested call repeats the SessionID copy from the work item before sending
                    ' the entity again.
                    cacheConfig = SaveCacheConfig(entity)
                Else
                    'Let the application terminate gracefully
                    CloseApplication()
                End If


            Finally
                'Nothing left to do in the finally block for now.
            End Try


            Return cacheConfig

        End Function

        ''' <summary>
        ''' Searches for a local agencies given specified search criteria
        ''' </summary>
        ''' <param name="agencyName"></param>
        ''' <param name="agencyId"></param>
        ''' <param name="status"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function SearchLocalAgency(ByVal agencyName As String, ByVal agencyId As Nullable(Of Short), ByVal status As String) As LocalAgencySearchResultsDatasetEntity Implements ISystemAdminProxyService.SearchLocalAgency

            Dim sId As System.Guid
            ' Starting from a new empty dataset means paths that assign no service or retry result
            ' return an empty dataset rather than Nothing.
            Dim returnEntity As New LocalAgencySearchResultsDatasetEntity
            'Call service and return value
            Try

                Using client As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' The criteria are forwarded unchanged after the session id, so a null
                    ' agencyId reaches the service as a Nullable(Of Short) with no value; nothing
                    ' here validates them.
                    returnEntity = client.SearchLocalAgency(sId, agencyName, agencyId, status)

                End Using


            Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    ' Re-login retries with the same three criteria, and the nested call reads the
                    ' session again.
                    returnEntity = SearchLocalAgency(agencyName, agencyId, status)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As System.ServiceModel.FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult
                result = ReThrowException(ex)
                If result = Nothing Then
                    'Dont do a thing
                ElseIf result.Equals(MsgBoxResult.Retry) Then
                    returnEntity = SearchLocalAgency(agencyName, agencyId, status)
                Else
                    'Let the application terminate gracefully
                    CloseApplication()
                End If


            Finally
                'Nothing left to do in the finally block for now.
            End Try


            Return returnEntity

        End Function

        ''' <summary>
        ''' The session is read from the work item and sent ahead of id; the overload below takes
        ''' the session from its caller instead.
        ''' </summary>
        Public Function GetClinics(ByVal id As System.Guid) As ClinicsDatasetEntity Implements ISystemAdminProxyService.GetClinics
            Dim sId As System.Guid
            Dim returnEntity As New ClinicsDatasetEntity
            'Call service and return value
            Try

                Using client As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' The session id goes first, then id, using the same two-argument service call
                    ' as the overload below.
                    returnEntity = client.GetClinics(sId, id)

                End Using


            Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    ' The nested call is this overload, so it reads the refreshed SessionID.
                    returnEntity = GetClinics(id)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As System.ServiceModel.FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult
                result = ReThrowException(ex)
                If result = Nothing Then
                    'Dont do a thing
                ElseIf result.Equals(MsgBoxResult.Retry) Then
                    returnEntity = GetClinics(id)
                Else
                    'Let the application terminate gracefully
                    CloseApplication()
                End If


            Finally
                'Nothing left to do in the finally block for now.
            End Try


            Return returnEntity

        End Function

        ''' <summary>
        ''' The caller's sessionId is sent as given, and this first attempt does not read SessionID
        ''' from the work item.
        ''' </summary>
        Public Function GetClinics(ByVal sessionId As System.Guid, ByVal id As System.Guid) As ClinicsDatasetEntity Implements ISystemAdminProxyService.GetClinics
            Dim returnEntity As New ClinicsDatasetEntity
            'Call service and return value
            Try

                Using client As New SystemAdminServiceClient(_endPoint)

                    ' The client call is the same as in the other overload; only the source of the
                    ' session id differs.
                    returnEntity = client.GetClinics(sessionId, id)

                End Using


            Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                ' The try path never touches _workitem, but this handler does, so recovering from
                ' an expired session still requires a work item.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    ' Re-login calls the single-argument GetClinics, so the retry sends the work
                    ' item's SessionID and no longer uses the sessionId argument.
                    returnEntity = GetClinics(id)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As System.ServiceModel.FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult
                result = ReThrowException(ex)
                If result = Nothing Then
                    'Dont do a thing
                ElseIf result.Equals(MsgBoxResult.Retry) Then
                    ' Retry also goes through the single-argument overload, so the sessionId
                    ' argument is not reused here either.
                    returnEntity = GetClinics(id)
                Else
                    'Let the application terminate gracefully
                    CloseApplication()
                End If


            Finally
                'Nothing left to do in the finally block for now.
            End Try


            Return returnEntity

        End Function

        ''' <summary>
        ''' Follows the GetClinics pattern, except that the service call takes only the session id.
        ''' </summary>
        Public Function GetNewClinics() As ClinicsDatasetEntity Implements ISystemAdminProxyService.GetNewClinics
            Dim sId As System.Guid
            Dim returnEntity As New ClinicsDatasetEntity
            'Call service and return value
            Try

                Using client As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Any result the service returns replaces the empty starting dataset.
                    returnEntity = client.GetNewClinics(sId)

                End Using


            Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    ' The nested call takes no arguments and picks up the session that login
                    ' stored.
                    returnEntity = GetNewClinics()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As System.ServiceModel.FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult
                result = ReThrowException(ex)
                If result = Nothing Then
                    'Dont do a thing
                ElseIf result.Equals(MsgBoxResult.Retry) Then
                    returnEntity = GetNewClinics()
                Else
                    'Let the application terminate gracefully
                    CloseApplication()
                End If


            Finally
                'Nothing left to do in the finally block for now.
            End Try


            Return returnEntity
        End Function

        ''' <summary>
        ''' The id is sent as a separate service argument, while the session id travels inside the
        ''' entity.
        ''' </summary>
        Public Function SaveClinics(ByVal id As System.Guid, ByVal entity As ClinicsDatasetEntity) As ClinicsDatasetEntity Implements ISystemAdminProxyService.SaveClinics
            Dim sId As System.Guid
            Dim returnEntity As New ClinicsDatasetEntity
            'Call service and return value
            Try

                Using client As New SystemAdminServiceClient(_endPoint)
                    If _workitem IsNot Nothing Then
                        If _workitem.Items.Contains("SessionID") Then
                            sId = CType(_workitem.Items.Get("SessionID"), Guid)

                            ' As in the other save methods, this changes the caller's entity in
                            ' place.
                            If Not entity.SessionID.Equals(sId) Then
                                entity.SessionID = sId
                            End If

                        End If
                    End If

                    ' The id is passed before the entity, and the returned dataset is the
                    ' service's, not the entity passed in.
                    returnEntity = client.SaveClinics(id, entity)

                End Using


            Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    Dim sessionId As System.Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If


                    ' The entity's SessionID is refreshed before the nested call, which then
                    ' compares it with the work item's value, finds them equal and leaves the
                    ' entity unchanged.
                    entity.SessionID = sessionId
                    returnEntity = SaveClinics(id, entity)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As System.ServiceModel.FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult
                result = ReThrowException(ex)
                If result = Nothing Then
                    'Dont do a thing
                ElseIf result.Equals(MsgBoxResult.Retry) Then
                    ' Retry resends the same id and entity, and the SessionID copy runs again
                    ' first.
                    returnEntity = SaveClinics(id, entity)
                Else
                    'Let the application terminate gracefully
                    CloseApplication()
                End If


            Finally
                'Nothing left to do in the finally block for now.
            End Try

            Return returnEntity

        End Function

        ''' <summary>
        ''' Searches for a Clinic given specified search criteria
        ''' </summary>
        ''' <param name="clinicId"></param>
        ''' <param name="clinicName"></param>
        ''' <param name="localAgencyId"></param>
        ''' <param name="status"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function SearchClinic(ByVal clinicId As Nullable(Of Integer), ByVal clinicName As String, ByVal localAgencyId As Nullable(Of Short), ByVal status As String) As ClinicSearchResultsDatasetEntity Implements ISystemAdminProxyService.SearchClinic

            Dim sId As System.Guid
            ' Paths with no assigned result return this empty dataset.
            Dim returnEntity As New ClinicSearchResultsDatasetEntity
            'Call service and return value
            Try

                Using client As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' The only difference from the parameter list is the leading session id;
                    ' clinicId and localAgencyId stay nullable all the way to the service.
                    returnEntity = client.SearchClinic(sId, clinicId, clinicName, localAgencyId, status)

                End Using


            Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    ' The retry passes the same four criteria, and the nested call reads the
                    ' session again.
                    returnEntity = SearchClinic(clinicId, clinicName, localAgencyId, status)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As System.ServiceModel.FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult
                result = ReThrowException(ex)
                If result = Nothing Then
                    'Dont do a thing
                ElseIf result.Equals(MsgBoxResult.Retry) Then
                    returnEntity = SearchClinic(clinicId, clinicName, localAgencyId, status)
                Else
                    'Let the application terminate gracefully
                    CloseApplication()
                End If


            Finally
                'Nothing left to do in the finally block for now.
            End Try


            Return returnEntity

        End Function

        ''' <summary>
        ''' Gets the list values from the backend
        ''' </summary>
        ''' <returns>ListManagementEntity</returns>
        Public Function GetListManagement() As ListManagementDatasetEntity Implements ISystemAdminProxyService.GetListManagement

            Dim sId As System.Guid
            ' Starts as Nothing, like GetCacheConfigs, so unrecovered failures that return
            ' normally yield Nothing.
            Dim listManagementEntity As ListManagementDatasetEntity = Nothing

            'Call service and return value
            Try

                Using client As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' The session is the only argument; the service chooses what list values come
                    ' back.
                    listManagementEntity = client.GetListManagement(sId)

                End Using


            Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    ' The nested call rereads SessionID, so the values come back under the session
                    ' stored by login.
                    listManagementEntity = GetListManagement()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As System.ServiceModel.FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult
                result = ReThrowException(ex)
                If result = Nothing Then
                    'Dont do a thing
                ElseIf result.Equals(MsgBoxResult.Retry) Then
                    listManagementEntity = GetListManagement()
                Else
                    'Let the application terminate gracefully
                    CloseApplication()
                End If


            Finally
                'Nothing left to do in the finally block for now.
            End Try


            Return listManagementEntity

        End Function

        ''' <summary>
        ''' Saves the list values
        ''' </summary>
        ''' <param name="entity">ListManagementEntity</param>
        ''' <remarks></remarks>
        Public Function SaveListManagement(ByVal entity As ListManagementDatasetEntity) As ListManagementDatasetEntity Implements ISystemAdminProxyService.SaveListManagement

            Dim sId As System.Guid
            Dim listMgmntEntity As ListManagementDatasetEntity = Nothing

            'Call service and return value
            Try

                Using client As New SystemAdminServiceClient(_endPoint)

                    ' Without a work item the entity keeps the SessionID the caller gave it.
                    If _workitem IsNot Nothing Then
                        If _workitem.Items.Contains("SessionID") Then
                            sId = CType(_workitem.Items.Get("SessionID"), Guid)

                            ' Copied only when it differs; either way the caller's object ends up
                            ' holding the work item's session id.
                            If Not entity.SessionID.Equals(sId) Then
                                entity.SessionID = sId
                            End If
                        End If
                    End If

                    listMgmntEntity = client.SaveListManagement(entity)

                End Using


            Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    ' Reads the session again after login. A missing item leaves the entity with
                    ' the default Guid instead of the rejected session id.
                    Dim sessionId As System.Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Assigned even when unchanged, so the nested call's own comparison skips its
                    ' assignment.
                    entity.SessionID = sessionId
                    listMgmntEntity = SaveListManagement(entity)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As System.ServiceModel.FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult
                result = ReThrowException(ex)
                If result = Nothing Then
                    'Dont do a thing
                ElseIf result.Equals(MsgBoxResult.Retry) Then
                    ' Retry resends the same entity after the nested call copies the session id
                    ' from the work item again.
                    listMgmntEntity = SaveListManagement(entity)
                Else
                    'Let the application terminate gracefully
                    CloseApplication()
                End If


            Finally
                'Nothing left to do in the finally block for now.
            End Try


            ' Returns the nested call's result, the service result, or Nothing.
            Return listMgmntEntity

        End Function


    End Class

End Namespace
