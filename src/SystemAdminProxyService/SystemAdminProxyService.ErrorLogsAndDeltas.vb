' Client-side wrappers for the system administration WCF service, covering error-log searches,
' single error retrieval, error message lists, unapplied deltas and forward-facing IDs. Each
' attempt reads the session ID from the work item's Items under "SessionID", opens a
' SystemAdminServiceClient on _endPoint, makes one service call and returns its result. Failures
' are handled the same way throughout. A "Session does not exist" fault flags the root work item
' for login, re-authenticates and reruns the method. Other faults go to ReThrowException, and for
' any other exception ReThrowException's MsgBoxResult chooses between rerunning and
' CloseApplication. Three methods also count timeouts in the shared _timesTried field and pause
' two seconds before rerunning.
Imports TALMEBEX.Infrastructure.Interface
Imports TALMEBEX.Services
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports System.ServiceModel

Namespace SystemAdminProxyService
    Public Partial Class SystemAdminProxyService
        Implements ISystemAdminProxyService
        Implements IDisposable

        'Keep track of how many times we tried to connect when the service has not yet been initialized

#Region "Dashboard"

        ''' <summary>
        ''' Every filter is forwarded unchanged to the service, with no defaults filled in here. The
        ''' result starts as a new empty entity. Paths that neither succeed nor rerun, such as
        ''' ReThrowException returning or a zero MsgBoxResult, therefore hand the caller an empty
        ''' entity rather than Nothing.
        ''' </summary>
        Public Function SearchErrorLogs(ByVal groupingId As Integer?, ByVal userId As String, ByVal clinicId As Guid?, ByVal startDate As Date?, ByVal endDate As Date?, computerName As String, ByVal dbSource As String) As ErrorLogSearchResultsDatasetEntity Implements ISystemAdminProxyService.SearchErrorLogs

            Dim result As New ErrorLogSearchResultsDatasetEntity

            'Get the session ID
            Dim sessionID As Guid

            Try
                ' Using disposes the client after the call. Because the Using sits inside Try, an
                ' exception raised while disposing reaches the same handlers as one raised by the
                ' call itself.
                Using client As New SystemAdminServiceClient(_endPoint)
                    ' The lookup runs on every attempt, so a rerun after Authenticate reads the
                    ' key afresh. If the key is absent, the call still goes out with sessionID
                    ' never assigned here.
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    result = client.SearchErrorLogs(sessionID, groupingId, userId, clinicId, startDate, endDate, computerName, dbSource)
                End Using
            Catch faultEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                ' The FaultException(Of TALMEBEXServiceException) catch must stay ahead of the
                ' plain FaultException and Exception catches, because it derives from both and VB
                ' takes the first matching Catch. Session expiry is recognised only by this exact
                ' message text, compared case-insensitively in the current culture. Any other
                ' wording falls to ReThrowException.
                If faultEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'There is no valid session so show login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    ' The login flag is added to the root work item before authenticating. The
                    ' True argument makes the lookup fail if no IAuthenticationService is
                    ' registered, instead of returning Nothing.
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()
                    ' Reruns the whole method with the same filters, opening a new client and
                    ' re-reading SessionID; the recursive result replaces the current one.
                    result = SearchErrorLogs(groupingId, userId, clinicId, startDate, endDate, computerName, dbSource)
                Else
                    ' The return value is ignored here, so if ReThrowException returns, the method
                    ' returns the empty entity created at the start.
                    ReThrowException(faultEx)
                End If
            Catch fEx As FaultException
                ' Faults without the TALMEBEX detail type land here, and no rerun is offered for
                ' them.
                ReThrowException(fEx)
            Catch ex As Exception
                ' ReThrowException's answer decides what follows. Retry reruns the search, any
                ' other non-zero answer closes the application, and a zero answer (Nothing) falls
                ' through to return the current result.
                Dim eResult As MsgBoxResult = ReThrowException(ex)

                'If there are no more faulted timestamps and the server has not taken the request - try again
                If Not eResult = Nothing Then
                    If eResult.Equals(MsgBoxResult.Retry) Then
                        ' Each Retry recurses through the whole method, so repeated failures stack
                        ' nested calls until one succeeds or another answer is chosen.
                        result = SearchErrorLogs(groupingId, userId, clinicId, startDate, endDate, computerName, dbSource)
                    Else
                        ' Return still follows, so if CloseApplication hands control back, the
                        ' method returns whatever result holds.
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return result

        End Function

        ''' <summary>
        ''' Fetches one error's content as a byte array by errorId. Unlike the Using-based methods,
        ''' it creates the client before Try, closes it explicitly on success and aborts it in every
        ''' handler. It also adds a TimeoutException branch with a counter and a two-second pause.
        ''' Since construction happens outside Try, a failure while creating the client reaches the
        ''' caller with no handling here.
        ''' </summary>
        Public Function GetTheError(ByVal errorId As Integer) As Byte() Implements ISystemAdminProxyService.GetTheError

            Dim client As SystemAdminServiceClient
            ' Nothing is returned when a handler neither reruns nor throws.
            Dim result As Byte() = Nothing

            'Get the session ID
            Dim sessionID As Guid

            client = New SystemAdminServiceClient(_endPoint)

            Try

                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                result = client.GetTheError(sessionID, errorId)
                ' Close runs only after a successful call. Every handler calls Abort instead,
                ' which drops the channel immediately rather than attempting the graceful shutdown
                ' Close performs.
                client.Close()

            Catch timeEx As TimeoutException
                ' TimeoutException is caught first and on its own so it gets the counted, delayed
                ' retry; it does not derive from FaultException, so the later catches would
                ' otherwise treat it as a general exception.
                If client IsNot Nothing Then
                    client.Abort()
                End If

                ' blnIsLastAttempt is true only when _timesTried is exactly 10; at 0 through 9,
                ' ReThrowException is told more attempts remain. The counter is shared with
                ' GetUnappliedDeltas and SaveUnappliedDeltas, and a successful call does not reset
                ' it here, so timeouts across those methods add up.
                Dim blnIsLastAttempt As Boolean = _timesTried = 10

                'Check whether the service is down or
                Dim eResult As MsgBoxResult = ReThrowException(timeEx, blnIsLastAttempt)

                'If there are no more faulted timestamps and the server has not taken the request - try again
                If Not eResult = Nothing Then
                    If eResult.Equals(MsgBoxResult.Retry) Then
                        ' Example: a timeout seen with _timesTried at 10 is reported as the last
                        ' attempt. Choosing Retry makes it 11, which exceeds 10, so it wraps to 0,
                        ' and the next timeout is reported as an early attempt again.
                        _timesTried = _timesTried + 1
                        If (_timesTried > 10) Then
                            _timesTried = 0
                            ' Only when there is no work item does the wraparound rethrow; bare
                            ' Throw keeps the original TimeoutException and its stack trace.
                            If _workitem Is Nothing Then
                                Throw
                            End If
                        End If
                        ' Blocks the calling thread for 2000 ms before the rerun, which builds a
                        ' new client because this one was aborted.
                        Threading.Thread.Sleep(2000)
                        result = GetTheError(errorId)
                    Else
                        ' On any non-Retry answer the timeout is rethrown when there is no work
                        ' item; otherwise the application is closed.
                        If _workitem Is Nothing Then
                            Throw
                        End If
                        CloseApplication()
                    End If
                End If

            Catch faultEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If client IsNot Nothing Then
                    client.Abort()
                End If

                ' Same session-expiry handling as SearchErrorLogs. The client has already been
                ' aborted, so the rerun starts on a new one.
                If faultEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'There is no valid session so show login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()
                    result = GetTheError(errorId)
                Else
                    ReThrowException(faultEx)
                End If

            Catch fEx As FaultException
                If client IsNot Nothing Then
                    client.Abort()
                End If

                ReThrowException(fEx)
            Catch ex As Exception
                If client IsNot Nothing Then
                    client.Abort()
                End If

                ' General exceptions are not counted in _timesTried and rerun without the
                ' two-second pause.
                Dim eResult As MsgBoxResult = ReThrowException(ex)

                'If there are no more faulted timestamps and the server has not taken the request - try again
                If Not eResult = Nothing Then
                    If eResult.Equals(MsgBoxResult.Retry) Then
                        result = GetTheError(errorId)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return result

        End Function

        ''' <summary>
        ''' Loads the error message list for the current session. The result starts as Nothing, so
        ''' fall-through paths return Nothing rather than an empty entity.
        ''' </summary>
        Public Function GetErrorMessages() As ErrorMessagesDatasetEntity Implements ISystemAdminProxyService.GetErrorMessages

            Dim result As ErrorMessagesDatasetEntity = Nothing

            Try
                Dim sessionID As Guid
                Using client As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    result = client.GetErrorMessages(sessionID)
                End Using
            Catch faultEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If faultEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'There is no valid session so show login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()
                    result = GetErrorMessages()
                Else
                    ReThrowException(faultEx)
                End If
            Catch fEx As FaultException
                ReThrowException(fEx)
            Catch ex As Exception
                Dim eResult As MsgBoxResult = ReThrowException(ex)

                'If there are no more faulted timestamps and the server has not taken the request - try again
                If Not eResult = Nothing Then
                    If eResult.Equals(MsgBoxResult.Retry) Then
                        result = GetErrorMessages()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return result

        End Function


#End Region

#Region "Error Messages"

        ''' <summary>
        ''' Sends an edited error message set and returns the service's result. Before sending, the
        ''' entity's own SessionID is replaced with the one held by the work item, so a stale
        ''' session stored in the entity is not used.
        ''' </summary>
        Public Function SaveErrorMessages(ByVal entity As ErrorMessagesDatasetEntity) As ErrorMessagesDatasetEntity Implements ISystemAdminProxyService.SaveErrorMessages

            Dim result As ErrorMessagesDatasetEntity = Nothing
            ' Declared outside Try so the session-expiry handler can still see the value read
            ' before the fault.
            Dim sessionID As Guid

            Try
                Using client As New SystemAdminServiceClient(_endPoint)
                    ' Unlike the other methods, this one tolerates a missing work item; the entity
                    ' is then sent with whatever SessionID it already carries.
                    If Not _workitem Is Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                        'add check for this sessionID because there are some workitems running at the same time, the sessionID that are kept in workitem items might be expired
                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If
                    End If

                    result = client.SaveErrorMessages(entity)
                End Using
            Catch faultEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If faultEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'There is no valid session so show login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()
                    ' If the key is missing after Authenticate, sessionID keeps the value read in
                    ' the Try block, so the entity is stamped with that earlier session.
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity.SessionID = sessionID
                    ' The rerun repeats the comparison in the Try block, which now finds the
                    ' entity already matching unless the stored session changed again.
                    result = SaveErrorMessages(entity)
                Else
                    ReThrowException(faultEx)
                End If
            Catch fEx As FaultException
                ReThrowException(fEx)
            Catch ex As Exception
                Dim eResult As MsgBoxResult = ReThrowException(ex)

                'If there are no more faulted timestamps and the server has not taken the request - try again
                If Not eResult = Nothing Then
                    If eResult.Equals(MsgBoxResult.Retry) Then
                        ' Retry resends the same entity, including any SessionID stamped before
                        ' the failure.
                        result = SaveErrorMessages(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return result

        End Function

        ''' <summary>
        ''' Retrieves the unapplied deltas for one dataset name. It uses the same explicit client
        ''' lifecycle and counted, delayed timeout retry as GetTheError. The result starts as
        ''' Nothing.
        ''' </summary>
        Public Function GetUnappliedDeltas(ByVal datasetName As String) As UnappliedDeltaDatasetEntity Implements ISystemAdminProxyService.GetUnappliedDeltas

            Dim result As UnappliedDeltaDatasetEntity = Nothing
            Dim client As SystemAdminServiceClient

            client = New SystemAdminServiceClient(_endPoint)

            Try
                Dim sessionID As Guid
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                result = client.GetUnappliedDeltas(sessionID, datasetName)
                client.Close()
            Catch timeEx As TimeoutException
                If client IsNot Nothing Then
                    client.Abort()
                End If

                ' Same shared counter as GetTheError: a timeout with _timesTried already at 10 is
                ' flagged to ReThrowException as the last attempt.
                Dim blnIsLastAttempt As Boolean = _timesTried = 10

                'Check whether the service is down or
                Dim eResult As MsgBoxResult = ReThrowException(timeEx, blnIsLastAttempt)

                'If there are no more faulted timestamps and the server has not taken the request - try again
                If Not eResult = Nothing Then
                    If eResult.Equals(MsgBoxResult.Retry) Then
                        _timesTried = _timesTried + 1
                        If (_timesTried > 10) Then
                            _timesTried = 0
                            If _workitem Is Nothing Then
                                Throw
                            End If
                        End If
                        ' After the pause, the rerun uses a fresh client; a further timeout there
                        ' adds to the same _timesTried total.
                        Threading.Thread.Sleep(2000)
                        result = GetUnappliedDeltas(datasetName)
                    Else
                        If _workitem Is Nothing Then
                            Throw
                        End If
                        CloseApplication()
                    End If
                End If
            Catch faultEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If client IsNot Nothing Then
                    client.Abort()
                End If

                If faultEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'There is no valid session so show login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()
                    ' The rerun re-reads SessionID before calling, so it uses the session present
                    ' after Authenticate.
                    result = GetUnappliedDeltas(datasetName)
                Else
                    ReThrowException(faultEx)
                End If
            Catch fEx As FaultException
                If client IsNot Nothing Then
                    client.Abort()
                End If

                ReThrowException(fEx)
            Catch ex As Exception
                If client IsNot Nothing Then
                    client.Abort()
                End If

                Dim eResult As MsgBoxResult = ReThrowException(ex)

                'If there are no more faulted timestamps and the server has not taken the request - try again
                If Not eResult = Nothing Then
                    If eResult.Equals(MsgBoxResult.Retry) Then
                        ' This path reruns immediately and leaves _timesTried untouched.
                        result = GetUnappliedDeltas(datasetName)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return result

        End Function

        ''' <summary>
        ''' Saves delta rows for one dataset and returns the service's result. The entity's
        ''' SessionID is replaced only when the work item holds a "SessionID" item; otherwise the
        ''' entity is sent with the SessionID it already has. Client lifecycle and timeout handling
        ''' match GetUnappliedDeltas.
        ''' </summary>
        Public Function SaveUnappliedDeltas(ByVal datasetName As String, ByVal entity As UnappliedDeltaDatasetEntity) As UnappliedDeltaDatasetEntity Implements ISystemAdminProxyService.SaveUnappliedDeltas

            Dim result As UnappliedDeltaDatasetEntity = Nothing
            Dim client As SystemAdminServiceClient

            client = New SystemAdminServiceClient(_endPoint)

            Try
                Dim sessionID As Guid
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    ' Stamping happens inside each attempt, so the timeout and Retry reruns also
                    ' send the session held at that moment.
                    entity.SessionID = sessionID
                End If

                result = client.SaveUnappliedDeltas(datasetName, entity)
                client.Close()
            Catch timeEx As TimeoutException
                If client IsNot Nothing Then
                    client.Abort()
                End If

                ' Same counter rule as the other timeout branches: only a value of exactly 10
                ' marks the last attempt.
                Dim blnIsLastAttempt As Boolean = _timesTried = 10

                'Check whether the service is down or
                Dim eResult As MsgBoxResult = ReThrowException(timeEx, blnIsLastAttempt)

                'If there are no more faulted timestamps and the server has not taken the request - try again
                If Not eResult = Nothing Then
                    If eResult.Equals(MsgBoxResult.Retry) Then
                        _timesTried = _timesTried + 1
                        If (_timesTried > 10) Then
                            _timesTried = 0
                            If _workitem Is Nothing Then
                                Throw
                            End If
                        End If
                        Threading.Thread.Sleep(2000)
                        ' After the two-second pause, the same datasetName and entity are resent
                        ' through a new client.
                        result = SaveUnappliedDeltas(datasetName, entity)
                    Else
                        If _workitem Is Nothing Then
                            Throw
                        End If
                        CloseApplication()
                    End If
                End If
            Catch faultEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If client IsNot Nothing Then
                    client.Abort()
                End If

                If faultEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'There is no valid session so show login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()
                    ' The repeat stamps the new session on the entity before sending it again.
                    result = SaveUnappliedDeltas(datasetName, entity)
                Else
                    ReThrowException(faultEx)
                End If
            Catch fEx As FaultException
                If client IsNot Nothing Then
                    client.Abort()
                End If

                ReThrowException(fEx)
            Catch ex As Exception
                If client IsNot Nothing Then
                    client.Abort()
                End If

                Dim eResult As MsgBoxResult = ReThrowException(ex)

                'If there are no more faulted timestamps and the server has not taken the request - try again
                If Not eResult = Nothing Then
                    If eResult.Equals(MsgBoxResult.Retry) Then
                        ' Non-timeout failures rerun immediately and leave _timesTried unchanged.
                        result = SaveUnappliedDeltas(datasetName, entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return result

        End Function

#End Region

#Region "WS"

        ''' <summary>
        ''' Requests a family forward-facing ID entity for the current session. Like
        ''' SearchErrorLogs, it starts from a new empty entity, and that entity is what fall-through
        ''' paths return.
        ''' </summary>
        Public Function GetFamilyForwardFacingID() As ForwardFacingIDDatasetEntity Implements ISystemAdminProxyService.GetFamilyForwardFacingID

            Dim result As New ForwardFacingIDDatasetEntity

            'Get the session ID
            Dim sessionID As Guid

            Try
                Using client As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    result = client.GetFamilyForwardFacingID(sessionID)
                End Using
            Catch faultEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If faultEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'There is no valid session so show login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()
                    ' The rerun takes no arguments, so the only thing that can differ after login
                    ' is the SessionID it reads.
                    result = GetFamilyForwardFacingID()
                Else
                    ReThrowException(faultEx)
                End If
            Catch fEx As FaultException
                ReThrowException(fEx)
            Catch ex As Exception
                Dim eResult As MsgBoxResult = ReThrowException(ex)

                'If there are no more faulted timestamps and the server has not taken the request - try again
                If Not eResult = Nothing Then
                    If eResult.Equals(MsgBoxResult.Retry) Then
                        result = GetFamilyForwardFacingID()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return result

        End Function

        ''' <summary>
        ''' Same flow as GetFamilyForwardFacingID, calling the member operation on the client
        ''' instead.
        ''' </summary>
        Public Function GetMemberForwardFacingID() As ForwardFacingIDDatasetEntity Implements ISystemAdminProxyService.GetMemberForwardFacingID

            Dim result As New ForwardFacingIDDatasetEntity

            'Get the session ID
            Dim sessionID As Guid

            Try
                Using client As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    result = client.GetMemberForwardFacingID(sessionID)
                End Using
            Catch faultEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If faultEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'There is no valid session so show login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()
                    result = GetMemberForwardFacingID()
                Else
                    ReThrowException(faultEx)
                End If
            Catch fEx As FaultException
                ReThrowException(fEx)
            Catch ex As Exception
                ' As elsewhere, a zero answer leaves result as the empty entity created at the
                ' start.
                Dim eResult As MsgBoxResult = ReThrowException(ex)

                'If there are no more faulted timestamps and the server has not taken the request - try again
                If Not eResult = Nothing Then
                    If eResult.Equals(MsgBoxResult.Retry) Then
                        result = GetMemberForwardFacingID()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return result

        End Function

        ''' <summary>
        ''' Same flow again, calling GetErrorForwardFacingID on the client.
        ''' </summary>
        Public Function GetErrorForwardFacingID() As ForwardFacingIDDatasetEntity Implements ISystemAdminProxyService.GetErrorForwardFacingID

            Dim result As New ForwardFacingIDDatasetEntity

            'Get the session ID
            Dim sessionID As Guid

            Try
                Using client As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    result = client.GetErrorForwardFacingID(sessionID)
                End Using
            Catch faultEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If faultEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'There is no valid session so show login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()
                    result = GetErrorForwardFacingID()
                Else
                    ReThrowException(faultEx)
                End If
            Catch fEx As FaultException
                ReThrowException(fEx)
            Catch ex As Exception
                Dim eResult As MsgBoxResult = ReThrowException(ex)

                'If there are no more faulted timestamps and the server has not taken the request - try again
                If Not eResult = Nothing Then
                    If eResult.Equals(MsgBoxResult.Retry) Then
                        ' Retry recurses with no arguments, so each attempt re-reads the session
                        ' and opens a new client.
                        result = GetErrorForwardFacingID()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return result

        End Function

#End Region
    End Class
End Namespace
