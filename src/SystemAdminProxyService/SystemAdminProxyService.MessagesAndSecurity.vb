' Client-side proxy methods that read and save system messages, system parameters, security
' settings, peer groups and signature capture data through SystemAdminServiceClient. Each call
' builds a new client on _endPoint and reads the user's session ID from the work item's
' "SessionID" item. Get methods pass that ID as an argument; save methods write it into the
' entity. When a service fault reads "Session does not exist", the code marks the root work item
' with "SetForLoginAgain", runs IAuthenticationService.Authenticate and repeats the same call by
' recursion; GetPeerGroups(True) is the exception. Other faults go to ReThrowException, and for
' non-fault exceptions its MsgBoxResult chooses between repeating the call, closing the
' application, or returning the current result.
Imports System.ServiceModel
Imports TALMEBEX.Framework.ServiceContract
Imports TALMEBEX.Framework.ServiceModel
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports Microsoft.Practices.CompositeUI
Imports TALMEBEX.Framework.UI
Imports TALMEBEX.Interfaces.UI
Imports TALMEBEX.Services.Base.BusinessObjects
Imports Microsoft.Practices.CompositeUI.Services

Namespace SystemAdminProxyService

Partial Public Class SystemAdminProxyService
    Implements ISystemAdminProxyService, IDisposable

#Region " GetSystemMessages "

    ''' <summary>
    ''' businessArea is passed unchanged to the service, and every repeat below reuses it, so a
    ''' retried call asks for the same area.
    ''' </summary>
    Public Function GetSystemMessages(ByVal businessArea As String) As MessagesReadOnlyDatasetEntity _
        Implements ISystemAdminProxyService.GetSystemMessages

        ' Keeps its default value when the work item has no "SessionID" item, and the service is
        ' then called with that default.
        Dim sessionID As Guid
        ' Stays Nothing on any path that ends in ReThrowException without a repeat, so callers
        ' must allow a Nothing result.
        Dim result As MessagesReadOnlyDatasetEntity = Nothing

        Try
            ' A new client is built per call, and Using disposes it when the block exits, also
            ' when an exception leaves it. Each repeat in the handlers below therefore runs with a
            ' fresh client.
            Using client As New SystemAdminServiceClient(_endPoint)

                ' Get the session id of the logged in user
                If _workitem.Items.Contains("SessionID") Then
                    ' Items.Get returns Object and CType unboxes it. A non-Guid value stored under
                    ' this key would raise InvalidCastException, which falls to the general
                    ' Exception handler.
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' Get the system messages
                result = client.GetSystemMessages(sessionID, businessArea)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            ' Only this exact text triggers a new login, compared ignoring case under the current
            ' culture. Any other typed service fault goes straight to ReThrowException.
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' This code is needed to run the gsb again in case of an application server halt.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                ' Passing True makes the CompositeUI service lookup throw instead of returning
                ' Nothing when no IAuthenticationService is registered.
                Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                ' Authenticate runs before the repeat, so the repeated call reads whatever
                ' "SessionID" holds once the login has finished.
                authenticationService.Authenticate()
                ' The repeat has no counter. If the service keeps reporting a missing session,
                ' each pass logs in again and nests one more call.
                result = GetSystemMessages(businessArea)
            Else
                ' The return value is dropped here. If ReThrowException returns instead of
                ' throwing, the method returns result, which is still Nothing.
                ReThrowException(ex)
            End If


        Catch ex As FaultException

            ' This clause must stay after the typed one: FaultException(Of T) derives from
            ' FaultException, so if this clause came first the session check above would never
            ' run.
            ReThrowException(ex)

        Catch ex As Exception
            ' Non-fault failures arrive here, such as other CommunicationException types or
            ' timeouts. The MsgBoxResult from ReThrowException decides what follows.
            Dim retry As MsgBoxResult = ReThrowException(ex)
            ' Nothing converts to zero, and no MsgBoxResult member is zero, so a zero answer skips
            ' both the repeat and CloseApplication. For example, Retry (4) repeats the call and
            ' Cancel (2) closes the application.
            If Not retry = Nothing Then
                If retry.Equals(MsgBoxResult.Retry) Then
                    result = GetSystemMessages(businessArea)
                Else
                    ' Any non-zero answer other than Retry, such as Cancel, Abort or OK, ends the
                    ' application.
                    CloseApplication()
                End If
            End If
        Finally

        End Try

        ' Each repeat assigns its return value to result, so the outermost call hands back the
        ' outcome of the last attempt.
        Return result

    End Function

#End Region

#Region " GetMessages "

    ''' <summary>
    ''' Follows the same session and recovery steps as GetSystemMessages, but the service call takes
    ''' only the session ID.
    ''' </summary>
    Public Function GetMessages() As MessagesEntity _
          Implements ISystemAdminProxyService.GetMessages

        Dim sessionID As Guid
        Dim result As MessagesEntity = Nothing

        Try
            Using client As New SystemAdminServiceClient(_endPoint)

                ' Get the session id of the logged in user
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' Get the system messages
                result = client.GetMessages(sessionID)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' This code is needed to run the gsb again in case of an application server halt.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                authenticationService.Authenticate()
                ' The repeat reads "SessionID" again at its top, so it uses any value left in the
                ' work item by Authenticate.
                result = GetMessages()
            Else
                ReThrowException(ex)
            End If


        Catch ex As FaultException

            ReThrowException(ex)

        Catch ex As Exception
            ' A Retry answer re-enters GetMessages with a new client and re-reads the session ID.
            Dim retry As MsgBoxResult = ReThrowException(ex)
            If Not retry = Nothing Then
                If retry.Equals(MsgBoxResult.Retry) Then
                    result = GetMessages()
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try

        Return result

    End Function

#End Region

#Region " SaveMessages "

    ''' <summary>
    ''' Saves entity and returns the copy the service sends back. The session ID travels inside the
    ''' entity, not as a separate argument.
    ''' </summary>
    Public Function SaveMessages(ByVal entity As MessagesEntity) As MessagesEntity _
        Implements ISystemAdminProxyService.SaveMessages

        Dim sessionID As Guid
        Dim result As MessagesEntity = Nothing

        Try
            Using client As New SystemAdminServiceClient(_endPoint)

                ' Get the session id of the logged in user
                If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    ' Writes only when the IDs differ, but either way entity.SessionID ends equal
                    ' to the work item's value. The entity passed in is modified directly.
                    If Not entity.SessionID.Equals(sessionID) Then
                        entity.SessionID = sessionID
                    End If
                End If

                ' Save the messages
                result = client.SaveMessages(entity)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            ' Any other message under this fault type goes to ReThrowException without saving, and
            ' result stays Nothing.
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' This code is needed to run the gsb again in case of an application server halt.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                authenticationService.Authenticate()

                ' The new login stores a new session ID, which is copied into entity before the
                ' repeat. If the key is missing, sessionID keeps what it held before the
                ' fault.
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                entity.SessionID = sessionID
                ' The repeated call copies the session ID again at its top, so the entity is
                ' resent with the work item's current value whenever the key exists.
                result = SaveMessages(entity)
            Else
                ReThrowException(ex)
            End If


        Catch ex As FaultException

            ReThrowException(ex)

        Catch ex As Exception
            Dim retry As MsgBoxResult = ReThrowException(ex)
            If Not retry = Nothing Then
                If retry.Equals(MsgBoxResult.Retry) Then
                    ' Retry resends the same entity object, including any SessionID already
                    ' written into it.
                    result = SaveMessages(entity)
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try

        ' Stays Nothing after a fault that ends in ReThrowException, so a caller cannot assume a
        ' saved copy came back.
        Return result

    End Function

#End Region

#Region " GetSystemParmeters "

    ''' <summary>
    ''' Same flow as GetMessages. The proxy member keeps the name GetSystemParmeters while the
    ''' client method it calls is GetSystemParameters.
    ''' </summary>
    Public Function GetSystemParmeters() As SystemParametersEntity _
       Implements ISystemAdminProxyService.GetSystemParmeters
        Dim sessionID As Guid
        Dim result As SystemParametersEntity = Nothing

        Try
            Using client As New SystemAdminServiceClient(_endPoint)

                ' Get the session id of the logged in user
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' Get the system parameters
                result = client.GetSystemParameters(sessionID)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' This code is needed to run the gsb again in case of an application server halt.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                authenticationService.Authenticate()
                ' Re-enters with no arguments, so the repeat reads a fresh session ID from the
                ' work item.
                result = GetSystemParmeters()
            Else
                ReThrowException(ex)
            End If


        Catch ex As FaultException

            ReThrowException(ex)

        Catch ex As Exception
            Dim retry As MsgBoxResult = ReThrowException(ex)
            If Not retry = Nothing Then
                If retry.Equals(MsgBoxResult.Retry) Then
                    result = GetSystemParmeters()
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try

        Return result

    End Function

#End Region

#Region " SaveSystemParameters "

    ''' <summary>
    ''' Same save flow as SaveMessages, applied to SystemParametersEntity.
    ''' </summary>
    Public Function SaveSystemParameters(ByVal entity As SystemParametersEntity) As SystemParametersEntity _
        Implements ISystemAdminProxyService.SaveSystemParameters

        Dim sessionID As Guid
        Dim result As SystemParametersEntity = Nothing

        Try
            Using client As New SystemAdminServiceClient(_endPoint)

                ' Get the session id of the logged in user
                If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    ' Brings the entity's session ID in line with the work item before sending. A
                    ' Retry later sends this already-updated value.
                    If Not entity.SessionID.Equals(sessionID) Then
                        entity.SessionID = sessionID
                    End If
                End If

                ' Save the system parameters
                result = client.SaveSystemParameters(entity)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' This code is needed to run the gsb again in case of an application server halt.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                authenticationService.Authenticate()

                ' After the new login, this reads the session ID again. If the key is missing, the
                ' value read before the fault is kept.
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                ' Written unconditionally here, unlike the equality-guarded write in the Try
                ' block, so the entity matches sessionID before the repeat.
                entity.SessionID = sessionID

                result = SaveSystemParameters(entity)
            Else
                ReThrowException(ex)
            End If


        Catch ex As FaultException

            ReThrowException(ex)

        Catch ex As Exception
            Dim retry As MsgBoxResult = ReThrowException(ex)
            If Not retry = Nothing Then
                If retry.Equals(MsgBoxResult.Retry) Then
                    ' Retry resends the same entity, so changes made by the failed attempt, such
                    ' as the session ID, carry over.
                    result = SaveSystemParameters(entity)
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try

        Return result

    End Function

#End Region

#Region " GetSecurity "

    ''' <summary>
    ''' Same flow as GetMessages, returning the security dataset entity.
    ''' </summary>
    Public Function GetSecurity() As SecurityDatasetEntity _
       Implements ISystemAdminProxyService.GetSecurity

        Dim sessionID As Guid
        Dim result As SecurityDatasetEntity = Nothing

        Try
            Using client As New SystemAdminServiceClient(_endPoint)

                ' Get the session id of the logged in user
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' Get the security
                result = client.GetSecurity(sessionID)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' This code is needed to run the gsb again in case of an application server halt.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                authenticationService.Authenticate()
                ' A repeated missing-session fault leads to another login and another nested call,
                ' with no limit.
                result = GetSecurity()
            Else
                ReThrowException(ex)
            End If


        Catch ex As FaultException

            ReThrowException(ex)

        Catch ex As Exception
            Dim retry As MsgBoxResult = ReThrowException(ex)
            If Not retry = Nothing Then
                If retry.Equals(MsgBoxResult.Retry) Then
                    result = GetSecurity()
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try

        Return result

    End Function

#End Region

#Region " SaveSecurity "

    ''' <summary>
    ''' Same save flow as SaveMessages and SaveSystemParameters, applied to SecurityDatasetEntity.
    ''' </summary>
    Public Function SaveSecurity(ByVal entity As SecurityDatasetEntity) As SecurityDatasetEntity _
        Implements ISystemAdminProxyService.SaveSecurity

        Dim sessionID As Guid
        Dim result As SecurityDatasetEntity = Nothing

        Try
            Using client As New SystemAdminServiceClient(_endPoint)

                ' Get the session id of the logged in user
                If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    ' The ID is copied into the entity before the call, so the service sees the
                    ' logged-in user's session even if the caller supplied a different one.
                    If Not entity.SessionID.Equals(sessionID) Then
                        entity.SessionID = sessionID
                    End If
                End If

                ' Save the security
                result = client.SaveSecurity(entity)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' This code is needed to run the gsb again in case of an application server halt.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                authenticationService.Authenticate()

                ' Same post-login refresh as in SaveSystemParameters: keeps the earlier sessionID
                ' when the key is absent.
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                entity.SessionID = sessionID
                result = SaveSecurity(entity)
            Else
                ReThrowException(ex)
            End If


        Catch ex As FaultException

            ReThrowException(ex)

        Catch ex As Exception
            Dim retry As MsgBoxResult = ReThrowException(ex)
            If Not retry = Nothing Then
                If retry.Equals(MsgBoxResult.Retry) Then
                    ' Retry resends the same entity object with whatever SessionID it now carries.
                    result = SaveSecurity(entity)
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try

        Return result

    End Function

#End Region

#Region " GetPeerGroups "

    ''' <summary>
    ''' Gets the peer groups.
    ''' </summary>
    ''' <returns></returns>
    Public Function GetPeerGroups() As PeerGroupReadOnlyDatasetEntity _
        Implements ISystemAdminProxyService.GetPeerGroups

        Dim sessionID As Guid
        ' Starts as an empty instance, not Nothing. If a fault ends in a ReThrowException call
        ' that returns, the caller receives this empty dataset.
        Dim result As PeerGroupReadOnlyDatasetEntity = New PeerGroupReadOnlyDatasetEntity

        Try
            Using client As New SystemAdminServiceClient(_endPoint)

                ' Get the session id of the logged in user
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' Get the peer groups
                result = client.GetPeerGroups(sessionID)

            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' This code is needed to run the gsb again in case of an application server halt.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                authenticationService.Authenticate()
                ' Calls this parameterless overload, which never suppresses the new login.
                result = GetPeerGroups()
            Else
                ReThrowException(ex)
            End If


        Catch ex As FaultException

            ReThrowException(ex)

        Catch ex As Exception
            Dim retry As MsgBoxResult = ReThrowException(ex)
            If Not retry = Nothing Then
                If retry.Equals(MsgBoxResult.Retry) Then
                    result = GetPeerGroups()
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try

        Return result

    End Function


    ''' <summary>
    ''' With suppressRelogin True, an expired session skips the new login and the repeat: it is
    ''' rethrown to the caller.
    ''' </summary>
    Public Function GetPeerGroups(ByVal suppressRelogin As Boolean) As PeerGroupReadOnlyDatasetEntity _
        Implements ISystemAdminProxyService.GetPeerGroups

        ' Same as the parameterless overload except in the missing-session case. Both overloads
        ' implement members of ISystemAdminProxyService.GetPeerGroups.
        Dim sessionID As Guid
        ' An empty dataset, as in the other overload, is returned when ReThrowException returns
        ' without throwing.
        Dim result As PeerGroupReadOnlyDatasetEntity = New PeerGroupReadOnlyDatasetEntity

        Try
            Using client As New SystemAdminServiceClient(_endPoint)

                ' Get the session id of the logged in user
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' Get the peer groups
                result = client.GetPeerGroups(sessionID)

            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' With suppressRelogin False, this path marks the root work item, logs in again
                ' and repeats, matching the parameterless overload.
                If suppressRelogin = False Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()
                    ' The repeat calls the parameterless overload, so a further missing-session
                    ' fault on that pass triggers another login even though this call had
                    ' suppression off.
                    result = GetPeerGroups()
                Else
                    ' With suppression on, the missing-session fault goes to ReThrowException like
                    ' any other fault, and no login is attempted.
                    ReThrowException(ex)
                End If
            Else
                ReThrowException(ex)
            End If


        Catch ex As FaultException

            ReThrowException(ex)

        Catch ex As Exception
            Dim retry As MsgBoxResult = ReThrowException(ex)
            If Not retry = Nothing Then
                If retry.Equals(MsgBoxResult.Retry) Then
                    ' A Retry answer keeps the caller's suppressRelogin choice, unlike the login
                    ' path above.
                    result = GetPeerGroups(suppressRelogin)
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try

        Return result

    End Function

#End Region

#Region " GetSignatureCapture "

    ''' <summary>
    ''' Same flow as GetPeerGroups, returning signature capture data.
    ''' </summary>
    Public Function GetSignatureCapture() As SignatureCaptureDataSetEntity _
        Implements ISystemAdminProxyService.GetSignatureCapture

        ' Get Signature Capture
        Dim sessionID As Guid
        ' Pre-built empty instance, returned unchanged when a fault ends in a ReThrowException
        ' call that returns.
        Dim result As SignatureCaptureDataSetEntity = New SignatureCaptureDataSetEntity()

        Try
            Using client As New SystemAdminServiceClient(_endPoint)

                ' Get the session id of the logged in user
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' Get the signature capture
                result = client.GetSignatureCapture(sessionID)

            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' This code is needed to run the gsb again in case of an application server halt.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                Dim authenticationService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                authenticationService.Authenticate()
                ' The repeat re-enters with a fresh client and re-reads the session ID after the
                ' new login.
                result = GetSignatureCapture()
            Else
                ReThrowException(ex)
            End If


        Catch ex As FaultException

            ReThrowException(ex)

        Catch ex As Exception
            Dim retry As MsgBoxResult = ReThrowException(ex)
            If Not retry = Nothing Then
                If retry.Equals(MsgBoxResult.Retry) Then
                    result = GetSignatureCapture()
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try

        ' Returns the service data, the outcome of the last repeat, or the empty instance built at
        ' the start.
        Return result

    End Function

#End Region

End Class

End Namespace
