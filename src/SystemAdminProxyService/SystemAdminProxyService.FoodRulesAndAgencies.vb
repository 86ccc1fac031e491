Imports TALMEBEX.Services.Base.BusinessObjects
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports System.ServiceModel
Imports Microsoft.Practices.CompositeUI.Services

Namespace SystemAdminProxyService
    Partial Public Class SystemAdminProxyService
        Implements ISystemAdminProxyService

#Region "Private"

#End Region

#Region "Public Methods"

        ''' <summary>
        ''' numRequested is a Byte, so callers can ask for 0 to 255 numbers per call; larger counts
        ''' must be split across calls. If a handler below returns without throwing, the result
        ''' stays 0.
        ''' </summary>
        Public Function GetFINumber(ByVal numRequested As Byte) As Integer Implements ISystemAdminProxyService.GetFINumber
            GetFINumber = 0
            Dim sessionID As Guid

            ' The catch blocks must stay in this order. The typed fault is caught before plain
            ' FaultException, and that before Exception; moving a broader block up would hide the
            ' session check or the retry prompt.
            Try
                Using Client As New SystemAdminServiceClient(_endPoint)

                    ' If the work item holds no SessionID, sessionID keeps its default value and
                    ' is still sent.
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' A new client is created per attempt and disposed by Using, so each retry
                    ' below opens its own channel.
                    GetFINumber = Client.GetFINumber(sessionID, numRequested)
                End Using
            Catch Ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                'If session does not exist then perform authentication again
                If Ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                    'Raise a flag in case we are looking for a session that involks userlogin
                    'so we do not get an infinite loop
                    Me._workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    'set the session again to replay the method
                    Dim AuthenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    ' The replayed call reads SessionID from _workitem.Items again. The new
                    ' session only takes effect if authentication stores it there.
                    AuthenticationService.Authenticate()

                    ' Replays the whole method with the same argument, so another expired session
                    ' repeats this path.
                    Return GetFINumber(numRequested)

                Else
                    ' Other typed faults go to ReThrowException without the Retry prompt used for
                    ' non-fault exceptions.
                    ReThrowException(Ex)
                End If

            Catch Ex As FaultException
                ReThrowException(Ex)
            Catch Ex As Exception
                ' Only exceptions that are not WCF faults reach this prompt. Each Retry adds a
                ' nested call to this method.
                Dim result As MsgBoxResult = ReThrowException(Ex)
                If Not result = Nothing Then
                    ' Retry calls the method again with the same argument. Any other answer closes
                    ' the application.
                    If result.Equals(MsgBoxResult.Retry) Then
                        Return GetFINumber(numRequested)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try

        End Function

        Public Function GetFIForwardFacingID() As TALMEBEX.Services.SystemAdministration.BusinessObjects.ForwardFacingIDDatasetEntity Implements ISystemAdminProxyService.GetFIForwardFacingID
            ' Starts as an empty entity, so callers get an object rather than Nothing when a
            ' handler returns without throwing.
            GetFIForwardFacingID = New ForwardFacingIDDatasetEntity
            Dim sessionID As Guid

            Try
                Using Client As New SystemAdminServiceClient(_endPoint)

                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' The service result replaces the empty entity created above.
                    GetFIForwardFacingID = Client.GetFIForwardFacingID(sessionID)
                End Using
            Catch Ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                'If session does not exist then perform authentication again
                If Ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                    'Raise a flag in case we are looking for a session that involks userlogin
                    'so we do not get an infinite loop
                    Me._workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    'set the session again to replay the method
                    Dim AuthenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    AuthenticationService.Authenticate()

                    ' Same replay as in GetFINumber. The call takes no arguments, so only the
                    ' refreshed SessionID changes.
                    Return GetFIForwardFacingID()

                Else
                    ReThrowException(Ex)
                End If

            Catch Ex As FaultException
                ReThrowException(Ex)
            Catch Ex As Exception
                Dim result As MsgBoxResult = ReThrowException(Ex)
                If Not result = Nothing Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        Return GetFIForwardFacingID()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try

        End Function

        Public Function GetFoodRules() As TALMEBEX.Services.SystemAdministration.BusinessObjects.FoodRulesDatasetEntity Implements ISystemAdminProxyService.GetFoodRules
            ' Stays Nothing unless the service call returns, so callers must handle Nothing when a
            ' handler falls through.
            Dim foodRules As FoodRulesDatasetEntity = Nothing
            Dim sessionID As Guid

            Try
                Using Client As New SystemAdminServiceClient(_endPoint)

                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' The proxy method is plural and the service operation singular. Both names
                    ' are kept as they stand.
                    foodRules = Client.GetFoodRule(sessionID)
                End Using
            Catch Ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                'If session does not exist then perform authentication again
                If Ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                    'Raise a flag in case we are looking for a session that involks userlogin
                    'so we do not get an infinite loop
                    Me._workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    'set the session again to replay the method
                    Dim AuthenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    AuthenticationService.Authenticate()

                    ' The replayed call reads the refreshed SessionID from the work item.
                    Return GetFoodRules()

                Else
                    ReThrowException(Ex)
                End If

            Catch Ex As FaultException
                ReThrowException(Ex)
            Catch Ex As Exception
                Dim result As MsgBoxResult = ReThrowException(Ex)
                If Not result = Nothing Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        Return GetFoodRules()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try

            ' Reached after a successful call or after a handler falls through without returning.
            ' In the second case the value is Nothing.
            Return foodRules
        End Function

        ''' <summary>
        ''' Returns the entity the service sends back, not the one passed in. The passed entity's
        ''' SessionID may be changed here.
        ''' </summary>
        Public Function SaveFoodRules(ByVal entity As FoodRulesDatasetEntity) As FoodRulesDatasetEntity Implements ISystemAdminProxyService.SaveFoodRules
            ' Stays Nothing if the save never completes and no handler returns or throws.
            Dim localEntity As FoodRulesDatasetEntity = Nothing

            Try
                Using Client As New SystemAdminServiceClient(_endPoint)
                    Dim sessionID As Guid
                    ' When _workitem is Nothing, the entity is sent with whatever SessionID it
                    ' already carries.
                    If Me._workitem IsNot Nothing Then
                        If Me._workitem.Items.Contains("SessionID") Then
                            sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)

                            ' The stored session wins over any SessionID already on the entity,
                            ' because the service reads the session from the entity, not from a
                            ' separate argument.
                            If Not entity.SessionID.Equals(sessionID) Then
                                entity.SessionID = sessionID
                            End If
                        End If
                    End If

                    ' The session travels inside entity, so a replay must update entity.SessionID
                    ' rather than rely on a parameter.
                    localEntity = Client.SaveFoodRule(entity)
                End Using
            Catch Ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                'If session does not exist then perform authentication again
                If Ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                    'Raise a flag in case we are looking for a session that involks userlogin
                    'so we do not get an infinite loop
                    Me._workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    'set the session again to replay the method
                    Dim AuthenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    ' The entity still carries the expired session at this point, so it must be
                    ' refreshed before the replay.
                    AuthenticationService.Authenticate()

                    'Next refresh the session id and save the entity again
                    Dim sessionID As Guid
                    ' Unlike the try block, this overwrites entity.SessionID even when no
                    ' SessionID is stored.
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = sessionID
                    ' Replays with the same entity object, so the caller's entity keeps the new
                    ' SessionID afterwards.
                    Return SaveFoodRules(entity)

                Else
                    ReThrowException(Ex)
                End If

            Catch Ex As FaultException
                ReThrowException(Ex)
            Catch Ex As Exception
                Dim result As MsgBoxResult = ReThrowException(Ex)
                If Not result = Nothing Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry resends the same entity, including the SessionID set on the
                        ' previous attempt.
                        Return SaveFoodRules(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try

            ' Nothing here means no save result came back, so the saved state should not be read
            ' from this value.
            Return localEntity
        End Function


#Region "Local Agencies"
        Public Function GetLocalAgency(id As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgenciesEntity Implements ISystemAdminProxyService.GetLocalAgency

            ' Returned unchanged if the call never completes, so callers receive an empty entity
            ' rather than Nothing.
            Dim ReturnEntity As New LocalAgenciesEntity
            Dim sessionID As Guid

            Try
                Using Client As New SystemAdminServiceClient(_endPoint)

                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' id is sent separately from the session. A replay passes the same id again.
                    ReturnEntity = Client.GetLocalAgency(sessionID, id)
                End Using
            Catch Ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                'If session does not exist then perform authentication again
                If Ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                    'Raise a flag in case we are looking for a session that involks userlogin
                    'so we do not get an infinite loop
                    Me._workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    'set the session again to replay the method
                    Dim AuthenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    AuthenticationService.Authenticate()

                    ' Replays with the same id after re-authentication.
                    Return GetLocalAgency(id)
                Else
                    ReThrowException(Ex)
                End If

            Catch Ex As FaultException
                ReThrowException(Ex)
            Catch Ex As Exception
                Dim result As MsgBoxResult = ReThrowException(Ex)
                If Not result = Nothing Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        Return GetLocalAgency(id)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try

            Return ReturnEntity

        End Function

        Public Function GetNewLocalAgency() As TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgenciesEntity Implements ISystemAdminProxyService.GetNewLocalAgency

            ' Returned unchanged if no service result is received.
            Dim ReturnEntity As New LocalAgenciesEntity
            Dim sessionID As Guid

            Try
                Using Client As New SystemAdminServiceClient(_endPoint)

                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' Only the session is sent, so the service decides the new record's contents.
                    ReturnEntity = Client.GetNewLocalAgency(sessionID)
                End Using
            Catch Ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                'If session does not exist then perform authentication again
                If Ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                    'Raise a flag in case we are looking for a session that involks userlogin
                    'so we do not get an infinite loop
                    Me._workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    'set the session again to replay the method
                    Dim AuthenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    AuthenticationService.Authenticate()

                    Return GetNewLocalAgency()
                Else
                    ReThrowException(Ex)
                End If

            Catch Ex As FaultException
                ReThrowException(Ex)
            Catch Ex As Exception
                Dim result As MsgBoxResult = ReThrowException(Ex)
                If Not result = Nothing Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        Return GetNewLocalAgency()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try

            Return ReturnEntity

        End Function

        ''' <summary>
        ''' The single-agency entity type is also used for the list result.
        ''' </summary>
        Public Function GetLocalAgencies() As TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgenciesEntity Implements ISystemAdminProxyService.GetLocalAgencies

            ' Returned unchanged if no service result is received.
            Dim ReturnEntity As New LocalAgenciesEntity
            Dim sessionID As Guid

            Try
                Using Client As New SystemAdminServiceClient(_endPoint)

                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)
                    End If
                    ReturnEntity = Client.GetLocalAgencies(sessionID)
                End Using
            Catch Ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                'If session does not exist then perform authentication again
                If Ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                    'Raise a flag in case we are looking for a session that involks userlogin
                    'so we do not get an infinite loop
                    Me._workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    'set the session again to replay the method
                    Dim AuthenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    AuthenticationService.Authenticate()

                    ' Replays with no arguments. Only the refreshed SessionID differs.
                    Return GetLocalAgencies()
                Else
                    ReThrowException(Ex)
                End If

            Catch Ex As FaultException
                ReThrowException(Ex)
            Catch Ex As Exception
                Dim result As MsgBoxResult = ReThrowException(Ex)
                If Not result = Nothing Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        Return GetLocalAgencies()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try

            Return ReturnEntity

        End Function

        ''' <summary>
        ''' ffid is nullable, so Nothing can be passed for it; the replays below forward all three
        ''' arguments unchanged.
        ''' </summary>
        Public Function GetSearchLocalAgencies(ByVal agencyName As String, ByVal ffid As Short?, ByVal status As String) As TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgenciesEntity Implements ISystemAdminProxyService.GetSearchLocalAgencies

            Dim ReturnEntity As New LocalAgenciesEntity
            Dim sessionID As Guid

            Try
                Using Client As New SystemAdminServiceClient(_endPoint)

                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)
                    End If
                    ReturnEntity = Client.GetLocalAgencies(sessionID)
                    ' Keeps the agencies that match each filter given: the name ignoring case, the
                    ' forward-facing id and the status exactly.
                    ReturnEntity.LocalAgencyList = If(ReturnEntity.LocalAgencyList, New LocalAgency() {}).Where(Function(a) _
                        (String.IsNullOrEmpty(agencyName) OrElse (a.Name IsNot Nothing AndAlso a.Name.IndexOf(agencyName, StringComparison.OrdinalIgnoreCase) >= 0)) AndAlso
                        (Not ffid.HasValue OrElse a.FFLocalAgencyID = ffid.Value) AndAlso
                        (String.IsNullOrEmpty(status) OrElse a.Status = status)).ToArray()
                End Using
            Catch Ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                'If session does not exist then perform authentication again
                If Ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                    'Raise a flag in case we are looking for a session that involks userlogin
                    'so we do not get an infinite loop
                    Me._workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    'set the session again to replay the method
                    Dim AuthenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    AuthenticationService.Authenticate()

                    ' Replays with the same search arguments.
                    Return GetSearchLocalAgencies(agencyName, ffid, status)
                Else
                    ReThrowException(Ex)
                End If

            Catch Ex As FaultException
                ReThrowException(Ex)
            Catch Ex As Exception
                Dim result As MsgBoxResult = ReThrowException(Ex)
                If Not result = Nothing Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        Return GetSearchLocalAgencies(agencyName, ffid, status)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try

            Return ReturnEntity

        End Function

        ''' <summary>
        ''' id travels as its own argument while the session travels inside entity, so both must be
        ''' correct on every replay.
        ''' </summary>
        Public Function SaveLocalAgency(ByVal id As System.Guid, ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgenciesEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgenciesEntity Implements ISystemAdminProxyService.SaveLocalAgency

            ' Returned unchanged if the save never completes, so an empty entity does not mean the
            ' save succeeded.
            Dim returnEntity As New LocalAgenciesEntity

            Try
                Using Client As New SystemAdminServiceClient(_endPoint)
                    Dim sessionID As Guid
                    If Me._workitem IsNot Nothing Then
                        If Me._workitem.Items.Contains("SessionID") Then
                            sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)

                            ' The stored session replaces the entity's own SessionID before
                            ' sending.
                            If Not entity.SessionID.Equals(sessionID) Then
                                entity.SessionID = sessionID
                            End If
                        End If
                    End If

                    ' The service result replaces the empty entity. The passed entity is not
                    ' updated from it.
                    returnEntity = Client.SaveLocalAgency(id, entity)
                End Using
            Catch Ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                'If session does not exist then perform authentication again
                If Ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                    'Raise a flag in case we are looking for a session that involks userlogin
                    'so we do not get an infinite loop
                    Me._workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    'set the session again to replay the method
                    Dim AuthenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    ' The entity still carries the expired session here and is refreshed below
                    ' before the replay.
                    AuthenticationService.Authenticate()

                    'Next refresh the session id and save the entity again
                    Dim sessionID As Guid
                    ' Unlike the try block, this overwrites entity.SessionID even when no
                    ' SessionID is stored.
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = sessionID
                    ' Replays with the same id and the same entity object, so the caller sees the
                    ' new SessionID on it.
                    Return SaveLocalAgency(id, entity)

                Else
                    ReThrowException(Ex)
                End If

            Catch Ex As FaultException
                ReThrowException(Ex)
            Catch Ex As Exception
                Dim result As MsgBoxResult = ReThrowException(Ex)
                If Not result = Nothing Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry resends the same id and entity.
                        Return SaveLocalAgency(id, entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try

            ' An empty entity here can mean no save result was received.
            Return returnEntity

        End Function

        ''' <summary>
        ''' Saves a whole LocalAgenciesEntity in one call. The session travels inside the entity, as
        ''' in SaveLocalAgency.
        ''' </summary>
        Public Function SaveLocalAgencies(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgenciesEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgenciesEntity Implements ISystemAdminProxyService.SaveLocalAgencies

            ' Returned unchanged if the save never completes.
            Dim returnEntity As New LocalAgenciesEntity

            Try
                Using Client As New SystemAdminServiceClient(_endPoint)
                    Dim sessionID As Guid
                    If Me._workitem IsNot Nothing Then
                        If Me._workitem.Items.Contains("SessionID") Then
                            sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)

                            ' The stored session wins over the entity's own SessionID.
                            If Not entity.SessionID.Equals(sessionID) Then
                                entity.SessionID = sessionID
                            End If
                        End If
                    End If

                    returnEntity = Client.SaveLocalAgencies(entity)
                End Using
            Catch Ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                'If session does not exist then perform authentication again
                If Ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                    'Raise a flag in case we are looking for a session that involks userlogin
                    'so we do not get an infinite loop
                    Me._workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    'set the session again to replay the method
                    Dim AuthenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    AuthenticationService.Authenticate()

                    'Next refresh the session id and save the entity again
                    Dim sessionID As Guid
                    ' Unlike the try block, this overwrites entity.SessionID even when no
                    ' SessionID is stored.
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = CType(Me._workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = sessionID
                    ' Replays with the same entity object, which now carries the refreshed
                    ' session.
                    Return SaveLocalAgencies(entity)

                Else
                    ReThrowException(Ex)
                End If

            Catch Ex As FaultException
                ReThrowException(Ex)
            Catch Ex As Exception
                Dim result As MsgBoxResult = ReThrowException(Ex)
                If Not result = Nothing Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry resends the same entity with the SessionID from the previous
                        ' attempt.
                        Return SaveLocalAgencies(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try

            Return returnEntity

        End Function

#End Region

#End Region

    End Class

End Namespace
