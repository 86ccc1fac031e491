' Client-side proxy methods for a system administration service. Each call builds a new
' SystemAdminServiceClient on the shared _endPoint, forwards its arguments and returns the
' service's result. Most methods attach the Guid stored under "SessionID" in the work item, either
' as an argument or on the entity sent. All of them share one error scheme. A TALMEBEX service
' fault whose message says the session does not exist sets the "SetForLoginAgain" flag on the root
' work item, runs IAuthenticationService.Authenticate and calls the same method again, which reads
' the session key afresh. Other faults go to ReThrowException, and for any other exception its
' MsgBoxResult chooses between repeating the call and CloseApplication.
Imports TALMEBEX.Interface.Services.SystemAdministration
Imports TALMEBEX.Interface
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports TALMEBEX.Services.Base.BusinessObjects
Imports TALMEBEX.Services.Base
Imports System.ServiceModel
Imports System.ServiceModel.Description



Namespace SystemAdminProxyService
    Partial Public Class SystemAdminProxyService

        Implements ISystemAdminProxyService

#Region "Save And Retrieve User Routines"

        ''' <summary>
        ''' Saves the UIImages into database.
        ''' </summary>
        ''' <param name="entity">The UIImagesDatasetEntity containing the UIImages to be saved.</param>
        ''' <returns>UIImagesDatasetEntity, containing the persisted information Uiimages</returns>
        ''' <remarks></remarks>
        Public Function SaveUIImages(ByVal entity As UIImagesDatasetEntity) As UIImagesDatasetEntity Implements ISystemAdminProxyService.SaveUIImages
            ' Starts as an empty entity. If a failure path ends without a service result, the
            ' caller gets this empty object rather than Nothing.
            Dim value As New UIImagesDatasetEntity()
            Try
                ' A new client is built for every call, including every retry. Any exception
                ' leaves the Using block, which disposes the client before a Catch below runs, so
                ' a retry never reuses the client that failed.
                Using clientService As New SystemAdminServiceClient(Me._endPoint)

                    ' The work item's session replaces whatever SessionID the caller put on the
                    ' entity. If the work item or its key is missing, the entity keeps its own
                    ' value. The change is made on the caller's object, so the caller sees the new
                    ' id afterwards.
                    If Not _workitem Is Nothing AndAlso _workitem.Items.Contains("SessionID") Then

                        ' DirectCast unboxes the stored item, so anything other than a boxed Guid
                        ' under this key throws InvalidCastException. That exception goes to the
                        ' general Exception handler below.
                        Dim sessionID As Guid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                        ' A Nothing entity throws NullReferenceException here. That exception ends
                        ' up in the general handler's retry-or-close choice.
                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If

                    End If

                    ' The entity the service returns replaces the initial empty one. The argument
                    ' object itself is not returned.
                    value = clientService.SaveUIImages(entity)
                End Using

            Catch serviceException As FaultException(Of TALMEBEXServiceException)
                ' The fault message is compared case-insensitively under the current culture.
                ' "SESSION DOES NOT EXIST" matches, but any extra text, such as a trailing period,
                ' falls through to ReThrowException instead.
                If serviceException.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Store a flag indicating that logged in again
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    'set for log in again
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    'Log into authentication server
                    authenticationService.Authenticate()

                    'Setting Session ID from workitem
                    Dim sessionID As Guid
                    ' The key is read again after Authenticate. If it is now absent, sessionID
                    ' stays Guid.Empty and is written onto the entity, replacing the stale id. The
                    ' recursive call's own override only runs when the key is present, so this
                    ' assignment is what clears the old value.
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(Me._workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity.SessionID = sessionID
                    'Recall the method to fetch data again
                    value = SaveUIImages(entity)
                Else
                    ' Any other service fault is handed to ReThrowException, and its result is not
                    ' used here. value stays the empty entity if that call returns.
                    ReThrowException(serviceException)
                End If
            Catch fe As FaultException
                ' This handler must stay after the FaultException(Of TALMEBEXServiceException)
                ' handler and before the Exception handler, because Visual Basic runs the first
                ' Catch that matches. A plain fault is passed to ReThrowException with no retry
                ' offered, and no result is set.
                ReThrowException(fe)
            Catch ex As Exception
                ' The returned MsgBoxResult picks the next step. Retry repeats the whole call with
                ' the same entity. Any other non-Nothing value calls CloseApplication. Nothing
                ' leaves value as it is.
                Dim Ret As MsgBoxResult = ReThrowException(ex)
                ' Nothing compares as the enum's zero value, which no named MsgBoxResult member
                ' uses, so this test means a choice was returned.
                If Not Ret = Nothing Then
                    If Ret.Equals(MsgBoxResult.Retry) Then
                        ' Each Retry adds one level of recursion, with a new client and a fresh
                        ' session read. This method keeps no count of attempts.
                        value = SaveUIImages(entity)
                    Else
                        ' Reached for any non-Retry choice, such as Cancel or Abort. If
                        ' CloseApplication returns, the method still returns the current value.
                        CloseApplication()
                    End If
                End If
            Finally

            End Try
            Return value
        End Function

        ''' <summary>
        ''' Gets all users.
        ''' </summary>
        ''' <returns>UserDatasetEntity, containing the users</returns>
        ''' <remarks></remarks>
        Public Function GetAllUsers() As UserDatasetEntity Implements ISystemAdminProxyService.GetAllUsers
            ' Unlike SaveUIImages, the default here is Nothing. A caller that gets no service
            ' result receives Nothing, not an empty entity.
            Dim value As UserDatasetEntity = Nothing
            ' Stays Guid.Empty when the work item has no "SessionID" item, and that empty Guid is
            ' still sent to the service.
            Dim sessionID As Guid
            Try
                ' _workitem is used without a Nothing check here. A missing work item raises
                ' NullReferenceException inside the Try, and it reaches the general handler.
                Using clientService As New SystemAdminServiceClient(Me._endPoint)

                    'Setting Session ID from workitem
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(Me._workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' The session travels as a separate argument, not on an entity. The recursive
                    ' retry therefore only needs to re-read the work item to send a new session.
                    value = clientService.GetAllUsers(sessionID)

                End Using

            Catch serviceException As FaultException(Of TALMEBEXServiceException)
                ' The retry takes no arguments, so it picks up whatever session the login left
                ' under "SessionID". If the service again reports the session missing, the
                ' login-and-retry cycle runs once more.
                If serviceException.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Store a flag indicating that logged in again
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    'set for log in again
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    'Log into authentication server
                    authenticationService.Authenticate()
                    'Recall the method to fetch data again
                    value = GetAllUsers()
                Else
                    ReThrowException(serviceException)
                End If
            Catch fe As FaultException
                ReThrowException(fe)
            Catch ex As Exception
                ' Here a Retry repeats the call without a new login. It only fits failures such as
                ' a broken connection, where the session itself is still valid.
                Dim Ret As MsgBoxResult = ReThrowException(ex)
                If Not Ret = Nothing Then
                    If Ret.Equals(MsgBoxResult.Retry) Then
                        value = GetAllUsers()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try
            Return value
        End Function

        Public Function GetUser(ByVal id As Guid) As UserDatasetEntity Implements ISystemAdminProxyService.GetUser
            ' An empty entity is the fallback when no service result arrives, unlike GetAllUsers,
            ' which falls back to Nothing.
            Dim value As New UserDatasetEntity()
            Dim sessionID As Guid
            Try
                Using clientService As New SystemAdminServiceClient(Me._endPoint)

                    'Setting Session ID from workitem
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(Me._workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' The requested id is passed as given. Guid.Empty or an unknown id is not
                    ' filtered here, so the service's reply decides the result.
                    value = clientService.GetUser(sessionID, id)

                End Using

            Catch serviceException As FaultException(Of TALMEBEXServiceException)
                ' Only id is carried into the retry. The session is read from the work item again
                ' inside the new call.
                If serviceException.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Store a flag indicating that logged in again
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    'set for log in again
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    'Log into authentication server
                    authenticationService.Authenticate()
                    'Recall the method to fetch data again
                    value = GetUser(id)
                Else
                    ReThrowException(serviceException)
                End If
            Catch fe As FaultException
                ReThrowException(fe)
            Catch ex As Exception
                Dim Ret As MsgBoxResult = ReThrowException(ex)
                If Not Ret = Nothing Then
                    If Ret.Equals(MsgBoxResult.Retry) Then
                        ' The retry repeats the lookup for the same id after a general exception,
                        ' such as a connection failure.
                        value = GetUser(id)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try
            Return value
        End Function

        ''' <summary>
        ''' Saves the user into database.
        ''' </summary>
        ''' <param name="entity">The UserDatasetEntity containing the user to be saved.</param>
        ''' <returns>UserDatasetEntity, containing the persisted information of the user</returns>
        ''' <remarks></remarks>
        Public Function SaveUser(ByVal id As Guid, ByVal entity As UserDatasetEntity) As UserDatasetEntity Implements ISystemAdminProxyService.SaveUser
            ' An empty entity is the fallback if neither the service nor a retry supplies a
            ' result.
            Dim value As New UserDatasetEntity()
            Try
                Using clientService As New SystemAdminServiceClient(Me._endPoint)

                    ' This applies the same session override as SaveUIImages. The work item's id
                    ' replaces the entity's, and the separate id argument is sent unchanged.
                    If Not _workitem Is Nothing AndAlso _workitem.Items.Contains("SessionID") Then

                        Dim sessionID As Guid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If

                    End If

                    ' The service receives the id and the entity as separate arguments. The
                    ' returned entity, not the one passed in, is what the caller gets back.
                    value = clientService.SaveUser(id, entity)
                End Using

            Catch serviceException As FaultException(Of TALMEBEXServiceException)
                ' After a new login the whole save is sent again with the same id and entity. Its
                ' SessionID is refreshed first, so the expired session is not resent.
                If serviceException.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Store a flag indicating that logged in again
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    'set for log in again
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    'Log into authentication server
                    authenticationService.Authenticate()

                    'Setting Session ID from workitem
                    Dim sessionID As Guid
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(Me._workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' If the key is missing after login, this writes Guid.Empty over the entity's
                    ' old session. Without this step the retry would resend the expired id.
                    entity.SessionID = sessionID
                    'Recall the method to fetch data again
                    value = SaveUser(id, entity)
                Else
                    ReThrowException(serviceException)
                End If
            Catch fe As FaultException
                ReThrowException(fe)
            Catch ex As Exception
                Dim Ret As MsgBoxResult = ReThrowException(ex)
                If Not Ret = Nothing Then
                    If Ret.Equals(MsgBoxResult.Retry) Then
                        ' The retry resends the same entity, which already carries the overridden
                        ' session. This method does not check whether the first attempt was stored
                        ' before the exception.
                        value = SaveUser(id, entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try
            Return value
        End Function

        ''' <summary>
        ''' Gets a new user
        ''' </summary>
        ''' <returns>A UserDatasetEntity reference containing the new user.</returns>
        ''' <remarks></remarks>
        Public Function GetNewUser() As UserDatasetEntity Implements ISystemAdminProxyService.GetNewUser
            ' An empty entity is returned if the service call and any retry produce nothing.
            Dim value As New UserDatasetEntity()
            Dim sessionID As Guid
            Try
                Using clientService As New SystemAdminServiceClient(Me._endPoint)

                    'Setting Session ID from workitem
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(Me._workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Only the session is sent. The contents of the new user come entirely from
                    ' the service's reply.
                    value = clientService.GetNewUser(sessionID)

                End Using

            Catch serviceException As FaultException(Of TALMEBEXServiceException)
                ' The new login is followed by a plain recursive call, so the new session is read
                ' inside that call.
                If serviceException.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Store a flag indicating that logged in again
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    'set for log in again
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    'Log into authentication server
                    authenticationService.Authenticate()
                    'Recall the method to fetch data again
                    value = GetNewUser()
                Else
                    ReThrowException(serviceException)
                End If
            Catch fe As FaultException
                ReThrowException(fe)
            Catch ex As Exception
                Dim Ret As MsgBoxResult = ReThrowException(ex)
                If Not Ret = Nothing Then
                    If Ret.Equals(MsgBoxResult.Retry) Then
                        ' The retry asks the service for a new user again, with a new client.
                        value = GetNewUser()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try
            Return value
        End Function

#End Region
        Public Function GetAllStates() As AdminUtilityDatasetEntity Implements ISystemAdminProxyService.GetAllStates
            ' An empty entity is the fallback result on the failure paths that return.
            Dim value As New AdminUtilityDatasetEntity
            Dim sessionID As Guid

            Try
                Using clientService As New SystemAdminServiceClient(Me._endPoint)

                    'Setting Session ID from workitem
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(Me._workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' The state list depends only on the session, so the retry after a new login
                    ' repeats exactly the same request.
                    value = clientService.GetAllStates(sessionID)

                End Using

            Catch serviceException As FaultException(Of TALMEBEXServiceException)
                If serviceException.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Store a flag indicating that logged in again
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    'set for log in again
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    'Log into authentication server
                    authenticationService.Authenticate()
                    'Recall the method to fetch data again
                    value = GetAllStates()
                Else
                    ReThrowException(serviceException)
                End If
            Catch fe As FaultException
                ReThrowException(fe)
            Catch ex As Exception
                Dim Ret As MsgBoxResult = ReThrowException(ex)
                If Not Ret = Nothing Then
                    If Ret.Equals(MsgBoxResult.Retry) Then
                        ' The retry repeats the request after a general exception, with the
                        ' current session re-read from the work item.
                        value = GetAllStates()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try
            Return value
        End Function

        Public Function GetZipCodeLookUp(ByVal zipCode As Integer) As ZipCodeLookUpDatasetEntity Implements ISystemAdminProxyService.GetZipCodeLookUp
            ' Nothing is the fallback here, so callers must handle a Nothing result when no lookup
            ' reply arrives.
            Dim value As ZipCodeLookUpDatasetEntity = Nothing
            Dim sessionID As Guid

            Try
                Using clientService As New SystemAdminServiceClient(Me._endPoint)

                    'Setting Session ID from workitem
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(Me._workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' zipCode is sent as the Integer it arrives as. There is no range or format
                    ' check here.
                    value = clientService.GetZipCodeLookUp(sessionID, zipCode)

                End Using

            Catch serviceException As FaultException(Of TALMEBEXServiceException)
                ' The retry after login carries only zipCode forward and reads the new session
                ' itself.
                If serviceException.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Store a flag indicating that logged in again
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    'set for log in again
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    'Log into authentication server
                    authenticationService.Authenticate()
                    'Recall the method to fetch data again
                    value = GetZipCodeLookUp(zipCode)
                Else
                    ReThrowException(serviceException)
                End If
            Catch fe As FaultException
                ReThrowException(fe)
            Catch ex As Exception
                Dim Ret As MsgBoxResult = ReThrowException(ex)
                If Not Ret = Nothing Then
                    If Ret.Equals(MsgBoxResult.Retry) Then
                        ' A Retry repeats the lookup for the same zipCode.
                        value = GetZipCodeLookUp(zipCode)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try
            Return value
        End Function

        ''' <summary>
        ''' As a Sub it returns no result. A caller learns of failure only through what
        ''' ReThrowException or CloseApplication do.
        ''' </summary>
        Public Sub TransferFamily(ByVal oldClinicId As System.Guid, ByVal newClinicId As System.Guid, ByVal stfpId As System.Guid) Implements ISystemAdminProxyService.TransferFamily
            Dim sessionID As Guid
            Try
                Using clientService As New SystemAdminServiceClient(Me._endPoint)

                    'Setting Session ID from workitem
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(Me._workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' The client method takes the session first, then the old clinic, the new
                    ' clinic and stfpId, in that order.
                    clientService.TransferClinicFamilies(sessionID, oldClinicId, newClinicId, stfpId)

                End Using

            Catch serviceException As FaultException(Of TALMEBEXServiceException)
                ' After a new login the whole transfer is requested again with the same three ids.
                If serviceException.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Store a flag indicating that logged in again
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    'set for log in again
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    'Log into authentication server
                    authenticationService.Authenticate()
                    'Recall the method to fetch data again
                    TransferFamily(oldClinicId, newClinicId, stfpId)
                Else
                    ReThrowException(serviceException)
                End If
            Catch fe As FaultException
                ReThrowException(fe)
            Catch ex As Exception
                Dim Ret As MsgBoxResult = ReThrowException(ex)
                If Not Ret = Nothing Then
                    If Ret.Equals(MsgBoxResult.Retry) Then
                        ' Retry runs the transfer again with the same ids. This method does not
                        ' check whether the first attempt took effect before the exception.
                        TransferFamily(oldClinicId, newClinicId, stfpId)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try
        End Sub

        Public Function SaveDisconnectedDiffgram(ByVal delta As SALaptopDiffgram) As Boolean Implements ISystemAdminProxyService.SaveDisconnectedDiffgram
            ' Starts True, so a failure path that returns without a service result still reports
            ' True to the caller.
            Dim value As Boolean = True
            Try
                Using clientService As New SystemAdminServiceClient(Me._endPoint)
                    ' Unlike the other methods, no session is read from the work item here. delta
                    ' is sent exactly as given.
                    value = clientService.SaveDisconnectedDiffgram(delta)
                End Using
            Catch serviceException As FaultException(Of TALMEBEXServiceException)
                If serviceException.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Store a flag indicating that logged in again
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    'set for log in again
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    'Log into authentication server
                    authenticationService.Authenticate()
                    ' The retry after login resends the same delta object unchanged, since this
                    ' method never sets a session on it.
                    value = SaveDisconnectedDiffgram(delta)
                Else
                    ReThrowException(serviceException)
                End If
            Catch fe As FaultException
                ReThrowException(fe)
            Catch ex As Exception
                Dim Ret As MsgBoxResult = ReThrowException(ex)
                If Not Ret = Nothing Then
                    If Ret.Equals(MsgBoxResult.Retry) Then
                        ' A Retry resends the same delta with a new client.
                        value = SaveDisconnectedDiffgram(delta)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try
            Return value
        End Function

        Public Function SendEmail(ByVal emailMessage As EMailMessage) As Boolean Implements ISystemAdminProxyService.SendEmail
            ' Starts False, so a failure path that returns without a service result reports False.
            Dim value As Boolean = False
            Try
                Using clientService As New SystemAdminServiceClient(Me._endPoint)
                    ' The message carries the work item's session, the only one the service gets,
                    ' so the repeat after a new login sends the new session.
                    If Not _workitem Is Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                        emailMessage.SessionId = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    value = clientService.SendEmail(emailMessage)
                End Using
            Catch serviceException As FaultException(Of TALMEBEXServiceException)
                ' After a new login, the recursive call copies the refreshed work item session
                ' onto emailMessage before sending.
                If serviceException.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Store a flag indicating that logged in again
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    'set for log in again
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    'Log into authentication server
                    authenticationService.Authenticate()
                    value = SendEmail(emailMessage)
                Else
                    ReThrowException(serviceException)
                End If
            Catch fe As FaultException
                ReThrowException(fe)
            Catch ex As Exception
                Dim Ret As MsgBoxResult = ReThrowException(ex)
                If Not Ret = Nothing Then
                    If Ret.Equals(MsgBoxResult.Retry) Then
                        ' A Retry sends the same message again. This method does not check whether
                        ' the first send went through before the exception.
                        value = SendEmail(emailMessage)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try
            Return value
        End Function

        ''' <summary>
        ''' Searches the synch log between the dates specified
        ''' </summary>
        ''' <param name="startDate"></param>
        ''' <param name="endDate"></param>
        ''' <returns>SynchLogResultDatasetEntity, containing the synch log entries found</returns>
        ''' <remarks></remarks>
        Public Function SearchSynchLog(ByVal startDate As Nullable(Of DateTime), ByVal endDate As Nullable(Of DateTime)) As SynchLogResultDatasetEntity Implements ISystemAdminProxyService.SearchSynchLog
            ' An empty result entity is the fallback when no service reply arrives.
            Dim value As New SynchLogResultDatasetEntity
            Dim sessionID As Guid

            Try
                Using clientService As New SystemAdminServiceClient(Me._endPoint)

                    'Setting Session ID from workitem
                    If Me._workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(Me._workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Either date may be Nothing, and both pass through unchanged. No check is
                    ' made here that startDate comes before endDate.
                    value = clientService.SearchSynchLog(sessionID, startDate, endDate)

                End Using

            Catch serviceException As FaultException(Of TALMEBEXServiceException)
                ' The retry after login keeps both dates as given and reads the new session
                ' itself.
                If serviceException.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Store a flag indicating that logged in again
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    'set for log in again
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    'Log into authentication server
                    authenticationService.Authenticate()
                    'Recall the method to fetch data again
                    value = SearchSynchLog(startDate, endDate)
                Else
                    ReThrowException(serviceException)
                End If
            Catch fe As FaultException
                ReThrowException(fe)
            Catch ex As Exception
                Dim Ret As MsgBoxResult = ReThrowException(ex)
                If Not Ret = Nothing Then
                    If Ret.Equals(MsgBoxResult.Retry) Then
                        ' A Retry repeats the search over the same date range.
                        value = SearchSynchLog(startDate, endDate)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally

            End Try
            Return value
        End Function

    End Class
End Namespace
