' Wraps the system-administration service calls for EBT message logs, EBT message types, online
' file sequence numbers, batch logs and the runner name, all in one client-side pattern. Each
' method opens a new SystemAdminServiceClient on _endPoint and reads the SessionID item from the
' shared _workitem. It then either passes that Guid as the first argument or writes it onto the
' entity being saved. A typed fault whose message reads "Session does not exist" sets a re-login
' flag on the root workitem, runs the authentication service and then calls the same operation
' again. Other failures go to ReThrowException, and for non-fault exceptions its result decides
' between a repeat and CloseApplication.
Option Strict On
Option Explicit On

Imports System.ServiceModel
Imports TALMEBEX.Services
Imports TALMEBEX.Services.Base.BusinessObjects
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects

Namespace SystemAdminProxyService

    Partial Public Class SystemAdminProxyService
        Implements ISystemAdminProxyService, IDisposable

        ''' <summary>
        ''' Returns log rows filtered by separate date and time bounds, economic unit, message types
        ''' and statuses, with maxItems as the cap. Every value reaches the service unchanged except
        ''' the two lists, which are turned into arrays.
        ''' </summary>
        Public Function GetEBTMessageLogs(ByVal startdt As Date, ByVal starttm As Date, ByVal endDt As Date, ByVal endTm As Date, ByVal economicUnitNr As Integer, ByVal messageTypes As System.Collections.Generic.List(Of String), ByVal statuses As System.Collections.Generic.List(Of String), ByVal maxItems As Integer) As TALMEBEX.Services.SystemAdministration.BusinessObjects.EBTMessageLogReadOnlyDatasetEntity Implements ISystemAdminProxyService.GetEBTMessageLogs
            ' This empty entity is what comes back when a handler neither throws nor repeats the
            ' call, so callers get an empty result rather than Nothing.
            Dim ret = New TALMEBEX.Services.SystemAdministration.BusinessObjects.EBTMessageLogReadOnlyDatasetEntity()
            Try
                ' The Using block disposes the client before any Catch below runs, so every repeat
                ' started from a handler builds its own new client.
                Using proxy As SystemAdminServiceClient = New SystemAdminServiceClient(_endPoint)
                    Dim sessionID As Guid
                    ' The item is read only when it is present. The cast assumes the item holds a
                    ' Guid; any other type raises InvalidCastException, which the general
                    ' Exception handler catches.
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' ToArray copies each list into the array form the service contract takes. A
                    ' Nothing list raises NullReferenceException here, and that reaches the
                    ' general Exception handler.
                    ret = proxy.GetEBTMessageLogs(sessionID, startdt, starttm, endDt, endTm, economicUnitNr, messageTypes.ToArray, statuses.ToArray, maxItems)

                End Using
            Catch ex As FaultException(Of TALMEBEXServiceException)

                ' The typed fault is listed first because VB runs the first Catch that matches,
                ' and the plain FaultException and Exception handlers would also match it. Only
                ' this exact message, compared ignoring case under the current culture, starts the
                ' re-login path.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' The flag is stored as True under the ID "SetForLoginAgain" on the root
                    ' workitem, not on this one. It is added before Authenticate runs, so it is
                    ' already in place during authentication.
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    ' The True argument makes the service lookup required rather than optional.
                    Dim authenticationService As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    ' The repeat re-enters this whole method, so it reads SessionID again and
                    ' keeps the same handlers. Another expired-session fault therefore starts one
                    ' more login round.
                    ret = GetEBTMessageLogs(startdt, starttm, endDt, endTm, economicUnitNr, messageTypes, statuses, maxItems)
                Else
                    ' Any other typed fault is passed to ReThrowException and its result is
                    ' ignored. Unless that call throws, the empty entity from the start is
                    ' returned.
                    ReThrowException(ex)
                End If
            Catch ex As FaultException

                ' Untyped faults take the same path as other typed faults: no re-login and no
                ' repeat.
                ReThrowException(ex)

            Catch ex As Exception

                ' For non-fault exceptions, the value from ReThrowException decides what happens
                ' next. Nothing leaves ret unchanged, Retry repeats the call with the same
                ' arguments, and any other value calls CloseApplication.
                Dim selectedButton = ReThrowException(ex)

                If Not selectedButton = Nothing Then
                    ' Retry passes every original argument, including the same list objects, to a
                    ' fresh call.
                    If selectedButton.Equals(MsgBoxResult.Retry) Then
                        ret = GetEBTMessageLogs(startdt, starttm, endDt, endTm, economicUnitNr, messageTypes, statuses, maxItems)
                    Else
                        ' After CloseApplication, execution still reaches the Return below, with
                        ' ret unchanged.
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return ret
        End Function

        ''' <summary>
        ''' Saves the given log entity and returns what the service sends back. The session travels
        ''' inside the entity rather than as a separate argument.
        ''' </summary>
        Public Function SaveEBTMessageLogs(ByVal entity As EBTMessageLogDatasetEntity) As EBTMessageLogDatasetEntity Implements ISystemAdminProxyService.SaveEBTMessageLogs

            ' Unlike the read methods, ret starts as Nothing, so a handled failure without a
            ' repeat returns Nothing.
            Dim ret As EBTMessageLogDatasetEntity = Nothing
            Try
                Using proxy As SystemAdminServiceClient = New SystemAdminServiceClient(_endPoint)
                    '------------------------------------------------------------
                    ' Check if the define workitem exist
                    '------------------------------------------------------------
                    If Not _workitem Is Nothing Then
                        ' The entity's own SessionID is replaced only when the workitem exists and
                        ' holds a SessionID item. Otherwise the entity goes out with the session
                        ' it arrived with.
                        If _workitem.Items.Contains("SessionID") Then
                            Dim sessionID As Guid
                            sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                            ' The entity is changed in place, so the caller's object carries the
                            ' workitem's session afterwards. The write happens only when the two
                            ' values differ.
                            If Not entity.SessionID.Equals(sessionID) Then
                                entity.SessionID = sessionID
                            End If
                        End If
                    End If


                    ret = proxy.SaveEBTMessageLogs(entity)
                End Using
            Catch ex As FaultException(Of TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    ' The repeat sends the same entity object, and the new pass writes onto it the
                    ' SessionID read again from the workitem.
                    ret = SaveEBTMessageLogs(entity)
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                ' Same choice as in the read methods: Retry repeats the save, Nothing keeps ret as
                ' Nothing, and any other value closes the application.
                Dim selectedButton = ReThrowException(ex)
                If Not selectedButton = Nothing Then
                    If selectedButton.Equals(MsgBoxResult.Retry) Then
                        ret = SaveEBTMessageLogs(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try
            Return ret
        End Function

        ''' <summary>
        ''' Reads the message type list with the session as the only argument. This overload always
        ''' takes the re-login path when the session has expired.
        ''' </summary>
        Public Function GetEBTMessageTypesReadOnly() As TALMEBEX.Services.SystemAdministration.BusinessObjects.EBTMessageTypeReadOnlyDatasetEntity Implements ISystemAdminProxyService.GetEBTMessageTypesReadOnly
            Dim ret = New TALMEBEX.Services.SystemAdministration.BusinessObjects.EBTMessageTypeReadOnlyDatasetEntity()
            Try
                Using proxy As SystemAdminServiceClient = New SystemAdminServiceClient(_endPoint)
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' No filter is sent, so the service alone decides which types come back.
                    ret = proxy.GetEBTMessageTypesReadOnly(sessionID)
                End Using
            Catch ex As FaultException(Of TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    ret = GetEBTMessageTypesReadOnly()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim selectedButton = ReThrowException(ex)
                If Not selectedButton = Nothing Then
                    If selectedButton.Equals(MsgBoxResult.Retry) Then
                        ret = GetEBTMessageTypesReadOnly()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try
            Return ret
        End Function

        ''' <summary>
        ''' With suppressRelogin True, an expired session skips the flag, Authenticate and the
        ''' repeat: it is rethrown to the caller.
        ''' </summary>
        Public Function GetEBTMessageTypesReadOnly(ByVal suppressRelogin As Boolean) As TALMEBEX.Services.SystemAdministration.BusinessObjects.EBTMessageTypeReadOnlyDatasetEntity Implements ISystemAdminProxyService.GetEBTMessageTypesReadOnly
            Dim ret = New TALMEBEX.Services.SystemAdministration.BusinessObjects.EBTMessageTypeReadOnlyDatasetEntity()
            Try
                Using proxy As SystemAdminServiceClient = New SystemAdminServiceClient(_endPoint)
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' Same call as the parameterless overload; only the expired-session handling
                    ' differs.
                    ret = proxy.GetEBTMessageTypesReadOnly(sessionID)
                End Using
            Catch ex As FaultException(Of TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' The flag only matters for the "Session does not exist" fault. Other typed
                    ' faults and untyped faults are handled the same way whatever its value.
                    If Not suppressRelogin Then
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                        Dim authenticationService As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                        authenticationService.Authenticate()

                        ' The re-login repeat calls the parameterless overload. That repeat, and
                        ' any expired session met inside it, always re-logins regardless of
                        ' suppressRelogin.
                        ret = GetEBTMessageTypesReadOnly()
                    Else
                        ReThrowException(ex)
                    End If
                Else
                    ' Typed faults with any other message go to ReThrowException whether
                    ' suppressRelogin is set or not.
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim selectedButton = ReThrowException(ex)
                If Not selectedButton = Nothing Then
                    If selectedButton.Equals(MsgBoxResult.Retry) Then
                        ' The repeat passes suppressRelogin on.
                        ret = GetEBTMessageTypesReadOnly(suppressRelogin)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try
            Return ret
        End Function

        ''' <summary>
        ''' Fetches the online file sequence numbers, sending only the session, and follows the same
        ''' fault and retry flow as the other reads.
        ''' </summary>
        Public Function GetEBTOnlineFileSequenceNumbers() As EBTOnlineFileSequenceEntity Implements ISystemAdminProxyService.GetEBTOnlineFileSequenceNumbers
            ' Starts as an empty entity, so a handled failure without a repeat returns an empty
            ' entity rather than Nothing.
            Dim ret = New TALMEBEX.Services.SystemAdministration.BusinessObjects.EBTOnlineFileSequenceEntity()
            Try
                Using proxy As SystemAdminServiceClient = New SystemAdminServiceClient(_endPoint)
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ret = proxy.GetEBTOnlineFileSequenceNumbers(sessionID)
                End Using
            Catch ex As FaultException(Of TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    ret = GetEBTOnlineFileSequenceNumbers()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim selectedButton = ReThrowException(ex)
                If Not selectedButton = Nothing Then
                    If selectedButton.Equals(MsgBoxResult.Retry) Then
                        ret = GetEBTOnlineFileSequenceNumbers()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try
            Return ret
        End Function

        ''' <summary>
        ''' Saves sequence numbers after writing the workitem's session onto the entity in place,
        ''' the same way SaveEBTMessageLogs does. Its result likewise starts as Nothing.
        ''' </summary>
        Public Function SaveEBTOnlineFileSequenceNumbers(ByVal entity As EBTOnlineFileSequenceEntity) As EBTOnlineFileSequenceEntity Implements ISystemAdminProxyService.SaveEBTOnlineFileSequenceNumbers
            Dim ret As EBTOnlineFileSequenceEntity = Nothing
            Try
                Using proxy As SystemAdminServiceClient = New SystemAdminServiceClient(_endPoint)
                    '------------------------------------------------------------
                    ' Check if the define workitem exist
                    '------------------------------------------------------------
                    If Not _workitem Is Nothing Then
                        If _workitem.Items.Contains("SessionID") Then
                            Dim sessionID As Guid
                            sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                            ' The check avoids the write when the entity already holds the
                            ' workitem's session.
                            If Not entity.SessionID.Equals(sessionID) Then
                                entity.SessionID = sessionID
                            End If
                        End If
                    End If


                    ' The service's returned entity, not the one passed in, becomes the result.
                    ret = proxy.SaveEBTOnlineFileSequenceNumbers(entity)
                End Using
            Catch ex As FaultException(Of TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    ret = SaveEBTOnlineFileSequenceNumbers(entity)
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim selectedButton = ReThrowException(ex)
                If Not selectedButton = Nothing Then
                    If selectedButton.Equals(MsgBoxResult.Retry) Then
                        ret = SaveEBTOnlineFileSequenceNumbers(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try
            Return ret
        End Function

        ''' <summary>
        ''' Searches batch logs by batch code and four nullable date and time bounds. Each bound
        ''' goes to the service as given, so how a Nothing bound is read is up to the service.
        ''' </summary>
        Public Function SearchBatchLog(ByVal batchCd As String, ByVal startDate As Date?, ByVal startTime As Date?, ByVal endDate As Date?, ByVal endTime As Date?) As BatchLogResultDatasetEntity Implements ISystemAdminProxyService.SearchBatchLog
            Dim ret = New TALMEBEX.Services.SystemAdministration.BusinessObjects.BatchLogResultDatasetEntity()
            Try
                Using proxy As SystemAdminServiceClient = New SystemAdminServiceClient(_endPoint)
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' The session comes first, followed by the filters in the same order the
                    ' method received them.
                    ret = proxy.SearchBatchLog(sessionID, batchCd, startDate, startTime, endDate, endTime)
                End Using
            Catch ex As FaultException(Of TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    ' Both repeats pass the same batch code and nullable bounds unchanged.
                    ret = SearchBatchLog(batchCd, startDate, startTime, endDate, endTime)
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim selectedButton = ReThrowException(ex)
                If Not selectedButton = Nothing Then
                    If selectedButton.Equals(MsgBoxResult.Retry) Then
                        ret = SearchBatchLog(batchCd, startDate, startTime, endDate, endTime)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try
            Return ret
        End Function

        ''' <summary>
        ''' Asks the service for the runner name. Unlike every other method here it sends no
        ''' session, yet it still re-logins and repeats on an expired-session fault.
        ''' </summary>
        Public Function GetMyRunner() As String Implements ISystemAdminProxyService.GetMyRunner
            ' This starting value is returned when a handler neither throws nor repeats the call.
            Dim runner As String = String.Empty
            Try
                Using proxy As SystemAdminServiceClient = New SystemAdminServiceClient(_endPoint)
                    runner = proxy.GetMyRunner()
                End Using
            Catch ex As FaultException(Of TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    ' The repeat makes the same call without a session, so it depends only on the
                    ' client and the endpoint.
                    runner = GetMyRunner()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim selectedButton = ReThrowException(ex)
                If Not selectedButton = Nothing Then
                    If selectedButton.Equals(MsgBoxResult.Retry) Then
                        runner = GetMyRunner()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try
            Return runner
        End Function

    End Class

End Namespace
