' Forwards system-administration requests (session checks, active sessions, authorization keys and
' broadcast messages) to a WCF SystemAdminServiceClient, attaching the session ID kept in the
' injected work item. The WorkItem property has to be set before the operations run, because its
' setter chooses the endpoint configuration and most operations read SessionID from its Items
' without checking for Nothing. Each operation routes failures through the ReThrowException
' overloads. A typed fault saying the session no longer exists triggers re-authentication and a
' recursive repeat of the call. Other faults are rethrown as plain exceptions, and communication
' failures show a Retry/Cancel dialog that either repeats the call or ends the process.
Imports System.ServiceModel
Imports System.Windows.Forms
Imports TALMEBEX.Interface
Imports TALMEBEX.Services.Base.BusinessObjects
Imports TALMEBEX.Services.SystemAdministration.Interface
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports System.ServiceModel.Dispatcher
Imports System.ServiceModel.Security

Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.UIElements

Imports Microsoft.Practices.ObjectBuilder

Namespace SystemAdminProxyService

    Partial Public Class SystemAdminProxyService

        Implements ISystemAdminProxyService, IDisposable

        ''' <summary>
        ''' Set once through the injected Workitem property. ReThrowException uses it only to decide
        ''' whether a dialog can be shown; the operations read SessionID from it and reach its
        ''' RootWorkItem and services.
        ''' </summary>
        Private _workitem As WorkItem
        Private _isConnected As Boolean = True
        ''' <summary>
        ''' Name of the client endpoint configuration passed to every SystemAdminServiceClient. It
        ''' keeps this default until the Workitem setter runs.
        ''' </summary>
        Private _endPoint As String = "SystemAdminEndPoint"

        ''' <summary>
        ''' ObjectBuilder fills this property when the proxy is built. That is why the connection
        ''' mode and endpoint are fixed at injection rather than per call.
        ''' </summary>
        <ServiceDependency()> _
        Public WriteOnly Property Workitem() As WorkItem
            Set(ByVal value As WorkItem)
                _workitem = value
                ' The work item's "Connected" item picks between the remote endpoint and the local
                ' one. A value of Nothing here fails on the next line's dereference.
                _isConnected = DirectCast(_workitem.Items.Get("Connected"), Boolean)
                If _isConnected Then
                    _endPoint = "SystemAdminEndPoint"
                Else
                    _endPoint = "SystemAdminLocalEndPoint"
                End If
            End Set
        End Property

        ''' <summary>
        ''' Counts the timeout retries of GetTheError, GetUnappliedDeltas and SaveUnappliedDeltas.
        ''' </summary>
        Private _timesTried As Integer

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Handles the general Catch branch of the operations. Only communication failures with a
        ''' work item present produce a dialog answer; every other case throws a new plain Exception
        ''' instead of returning.
        ''' </summary>
        Private Function ReThrowException(ByVal ex As Exception) As MsgBoxResult

            Dim iResult As MsgBoxResult = Nothing

            ' Typed and untyped faults are also CommunicationExceptions. They reach this method
            ' only if they are not caught by the more specific Catch blocks the operations place
            ' before the general one.
            If TypeOf ex Is CommunicationException Then

                ' Without a work item no dialog is shown, and the failure is rethrown to the
                ' caller.
                If Not _workitem Is Nothing Then
                    Dim sReason As String = GetCommunicationExceptionReason(CType(ex, CommunicationException))

                    ' MessageBox.Show returns a DialogResult, and it is stored as a MsgBoxResult.
                    ' Retry is 4 and Cancel is 2 in both enumerations, so callers can compare the
                    ' answer against MsgBoxResult.Retry directly.
                    iResult = MessageBox.Show(String.Format("The workstation or application cannot communicate with the server." & vbNewLine & _
                            "When the connectivity problem has been resolved, press Retry;" & vbNewLine & _
                            "otherwise, press Cancel to close the application." & vbNewLine & vbNewLine & _
                            "Reason: {0}", sReason), "Connectivity Problem", _
                                                            MessageBoxButtons.RetryCancel, _
                                                            MessageBoxIcon.Question)

                    Return iResult
                Else
                    Throw New Exception(ex.Message, ex.InnerException)
                End If
            Else
                ' The replacement exception carries the original's message and its inner
                ' exception, not the original itself. Callers therefore see System.Exception
                ' regardless of the failure's own type.
                Throw New Exception(ex.Message, ex.InnerException)
            End If

        End Function

        ''' <summary>
        ''' Used for untyped SOAP faults. The fault's message is kept, and the fault type is
        ''' replaced by a plain Exception.
        ''' </summary>
        Private Sub ReThrowException(ByVal ex As FaultException)
            Throw New Exception(ex.Message, ex.InnerException)
        End Sub

        ''' <summary>
        ''' Flattens a typed service fault into one plain Exception whose message joins the fault
        ''' text, the detail message and each detail exception string, one per line. For example,
        ''' "Failed", "Bad input" and {"a", "b"} become four lines.
        ''' </summary>
        Private Sub ReThrowException(ByVal ex As FaultException(Of TALMEBEXServiceException))
            If Not ex.Detail Is Nothing Then
                Dim msg As String = ex.Message & vbNewLine & ex.Detail.Message
                ' A Nothing Exceptions array is replaced with an empty one, so a detail without
                ' exception strings still yields the two-line message.
                For Each s As String In If(ex.Detail.Exceptions, New String() {})
                    msg += vbNewLine & s
                Next
                ' Caps the combined message at 2000 characters. A 2500-character message keeps its
                ' first 2000 characters, and any text beyond that is dropped.
                If msg.Length > 2000 Then
                    msg = msg.Substring(0, 2000)
                End If

                Dim x As New Exception(msg, ex.InnerException)

                If Not x.Data Is Nothing Then
                    ' A zero ErrorId is not copied. Callers reading Data("ErrorID") find the key
                    ' only when the service supplied a nonzero id.
                    If ex.Detail.ErrorId <> 0 Then
                        If x.Data.Contains("ErrorID") Then
                            x.Data("ErrorID") = ex.Detail.ErrorId
                        Else
                            x.Data.Add("ErrorID", ex.Detail.ErrorId)
                        End If
                    End If
                End If

                Throw x
            Else
                Throw New Exception(ex.Message, ex.InnerException)
            End If
        End Sub

        Private Function ReThrowException(ByVal ex As Exception, ByVal showMessageBox As Boolean) As MsgBoxResult

            Dim iResult As MsgBoxResult = Nothing

            If TypeOf ex Is TimeoutException Then

                If Not _workitem Is Nothing Then
                    If showMessageBox Then
                        iResult = MessageBox.Show(String.Format("The request has been timed out, " & vbNewLine & _
                                "press Retry to initiate the request again or Cancel to close the application" & vbNewLine & vbNewLine & _
                                "Reason: " & vbNewLine & "{0}", ex.Message), "Request Timeout", _
                                                           MessageBoxButtons.RetryCancel, _
                                                           MessageBoxIcon.Question)
                    Else
                        iResult = MsgBoxResult.Retry
                    End If

                Else
                    iResult = MsgBoxResult.Retry
                End If

                Return iResult
            Else
                Throw New Exception(ex.Message, ex.InnerException)
            End If

        End Function

        ''' <summary>
        ''' Turns a communication failure into the "Reason" text of the connectivity dialog.
        ''' </summary>
        Private Function GetCommunicationExceptionReason(ByVal ex As CommunicationException) As String

            Dim msg As String = String.Empty

            ' Select Case True tests each TypeOf clause in order and takes the first that matches.
            ' An exception matching more than one listed type gets the earlier text, so moving a
            ' case changes the wording shown.
            Select Case True
                Case TypeOf ex Is ActionNotSupportedException
                    msg = "The action related to the operation invoked does not match any action of operations in the server."


                Case TypeOf ex Is AddressAccessDeniedException
                    msg = "Access to the address is denied."


                Case TypeOf ex Is AddressAlreadyInUseException
                    msg = "Address is unavailable because it is already in use."


                Case TypeOf ex Is ChannelTerminatedException
                    msg = "Channel is terminated due to server closing the associated connection."


                Case TypeOf ex Is CommunicationObjectAbortedException
                    msg = "The call to a communication object has aborted."


                Case TypeOf ex Is CommunicationObjectFaultedException
                    msg = "The call to a communication object has faulted."


                Case TypeOf ex Is MessageFilterException
                    msg = "The quota of nodes inspected by a filter is exceeded."


                Case TypeOf ex Is EndpointNotFoundException
                    msg = "Remote endpoint could not be found or reached."


                Case TypeOf ex Is FaultException
                    msg = "SOAP Fault."


                Case TypeOf ex Is PoisonMessageException
                    msg = "The Message is deemed poison."


                Case TypeOf ex Is ProtocolException
                    msg = "Communication with the remote party is impossible due to mismatched data transfer protocols."


                Case TypeOf ex Is MessageSecurityException
                    msg = "Error with the security applied on a message."


                Case TypeOf ex Is SecurityAccessDeniedException
                    msg = "Security authorization request failed."


                Case TypeOf ex Is SecurityNegotiationException
                    msg = "Error in negotiating the security context for a message."


                Case TypeOf ex Is ServerTooBusyException
                    msg = "Server is too busy to accept a message."


                Case TypeOf ex Is ServiceActivationException
                    msg = "Service failed to activate."

                ' Any communication failure type not listed falls back to its own message.
                Case Else
                    msg = ex.Message

            End Select

            Return msg

        End Function

        ''' <summary>
        ''' Ends the whole process with exit code 0, so nothing after a call to this method in the
        ''' operations runs. It is reached when the user answers the connectivity dialog with
        ''' anything other than Retry.
        ''' </summary>
        Private Sub CloseApplication()
            Environment.Exit(0)
        End Sub

#Region "Implementation of ISystemAdminProxyService"

        ''' <summary>
        ''' Unlike most of the other operations, this one closes the client explicitly on success
        ''' and aborts it in each Catch. A faulted channel is therefore torn down before any retry
        ''' or rethrow.
        ''' </summary>
        Public Function IsMySessionGood() As Boolean Implements ISystemAdminProxyService.IsMySessionGood

            Dim srvClient As SystemAdminServiceClient = Nothing
            Dim sessionID As Guid

            Dim result As Boolean = False

            srvClient = New SystemAdminServiceClient(_endPoint)

            Try

                ' If the work item holds no "SessionID", sessionID keeps the default Guid value
                ' and is sent as is.
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                result = srvClient.IsMySessionGood(sessionID)

                srvClient.Close()


            Catch ex As FaultException(Of TALMEBEXServiceException)
                If Not srvClient Is Nothing Then
                    srvClient.Abort()
                End If

                ' Session expiry is recognised only by the fault's message text, compared
                ' case-insensitively under the current culture. Any other typed fault is flattened
                ' and rethrown.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' Stores True under the id "SetForLoginAgain" in the root work item before
                    ' asking the authentication service to authenticate again.
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    ' Repeats the whole check after re-authentication, reading SessionID from the
                    ' work item again. Each further "Session does not exist" fault triggers
                    ' another authentication and another recursive call.
                    result = Me.IsMySessionGood

                Else
                    ReThrowException(ex)
                End If


            Catch fex As FaultException
                If Not srvClient Is Nothing Then
                    srvClient.Abort()
                End If

                ReThrowException(fex)

            Catch ex As Exception
                If Not srvClient Is Nothing Then
                    srvClient.Abort()
                End If
                Dim ret As MsgBoxResult = ReThrowException(ex)
                ' Nothing converts to zero, which no MsgBoxResult member uses: a zero answer
                ' neither retries nor closes.
                If ret = Nothing Then
                Else
                    If ret.Equals(MsgBoxResult.Retry) Then

                        ' Retry calls the method recursively, so each Retry adds a stack frame
                        ' until the call succeeds or the user cancels.
                        result = IsMySessionGood()

                    Else
                        CloseApplication()

                    End If

                End If

            Finally
            End Try

            Return result

        End Function

        ''' <summary>
        ''' Follows the same pattern as the other operations that open the client in a Using block.
        ''' The client is disposed before any Catch runs, and each retry or re-authentication opens
        ''' a fresh client through recursion.
        ''' </summary>
        Public Function GetActiveSessionReadOnly(ByVal userID As String) As ActiveSessionReadOnlyDatasetEntity Implements ISystemAdminProxyService.GetActiveSessionReadOnly

            ' Starts as an empty entity rather than Nothing. When a failure path ends without
            ' assigning a new value, the caller receives this empty entity.
            Dim entity As New ActiveSessionReadOnlyDatasetEntity
            Dim sessionID As Guid

            Try

                Using srvClient As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity = srvClient.GetActiveSessionReadOnly(sessionID, userID)

                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    entity = Me.GetActiveSessionReadOnly(userID)

                Else
                    ReThrowException(ex)
                End If

            Catch fex As FaultException

                ReThrowException(fex)

            Catch ex As Exception

                Dim ret As MsgBoxResult = ReThrowException(ex)
                If ret = Nothing Then
                Else
                    If ret.Equals(MsgBoxResult.Retry) Then

                        entity = GetActiveSessionReadOnly(userID)

                    Else
                        CloseApplication()

                    End If

                End If

            Finally

            End Try

            Return entity

        End Function

        ''' <summary>
        ''' Works like GetActiveSessionReadOnly but returns the full ActiveSessionDatasetEntity. It
        ''' starts from an empty entity in the same way.
        ''' </summary>
        Public Function GetActiveSession(ByVal userID As String) As ActiveSessionDatasetEntity Implements ISystemAdminProxyService.GetActiveSession

            Dim entity As New ActiveSessionDatasetEntity
            Dim sessionID As Guid

            Try

                Using srvClient As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity = srvClient.GetActiveSession(sessionID, userID)

                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    entity = Me.GetActiveSession(userID)

                Else
                    ReThrowException(ex)
                End If

            Catch fex As FaultException

                ReThrowException(fex)

            Catch ex As Exception

                Dim ret As MsgBoxResult = ReThrowException(ex)
                If ret = Nothing Then
                Else
                    If ret.Equals(MsgBoxResult.Retry) Then

                        entity = GetActiveSession(userID)

                    Else
                        CloseApplication()

                    End If

                End If

            Finally

            End Try

            Return entity

        End Function

        ''' <summary>
        ''' Both ids are nullable and passed through unchanged, in clinic-then-agency order. The
        ''' method returns String.Empty if no branch assigns a key.
        ''' </summary>
        Public Function GetAuthorizationKeyMessage(ByVal clinicFFID As System.Nullable(Of Integer), ByVal agencyFFID As System.Nullable(Of Integer)) As String Implements ISystemAdminProxyService.GetAuthorizationKeyMessage

            Dim authorizationKey As String = String.Empty
            Dim sessionID As Guid

            Try

                Using srvClient As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    authorizationKey = srvClient.GetAuthorizationKeyMessage(sessionID, clinicFFID, agencyFFID)

                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    authorizationKey = GetAuthorizationKeyMessage(clinicFFID, agencyFFID)

                Else
                    ReThrowException(ex)
                End If

            Catch fex As FaultException

                ReThrowException(fex)

            Catch ex As Exception

                Dim ret As MsgBoxResult = ReThrowException(ex)
                If ret = Nothing Then
                Else
                    If ret.Equals(MsgBoxResult.Retry) Then

                        authorizationKey = GetAuthorizationKeyMessage(clinicFFID, agencyFFID)

                    Else
                        CloseApplication()

                    End If

                End If

            Finally

            End Try

            Return authorizationKey

        End Function

        ''' <summary>
        ''' The argument order here is agency then clinic, and it is passed to the service in that
        ''' same order. It differs from GetAuthorizationKeyMessage, so callers must not swap the
        ''' two.
        ''' </summary>
        Public Function GetNDTAuthorizationKey(ByVal agencyFFID As Integer, ByVal clinicFFID As Integer) As String Implements ISystemAdminProxyService.GetNDTAuthorizationKey

            Dim authorizationKey As String = String.Empty
            Dim sessionID As Guid

            Try

                Using srvClient As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    authorizationKey = srvClient.GetNDTAuthorizationKey(sessionID, agencyFFID, clinicFFID)

                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    authorizationKey = GetNDTAuthorizationKey(agencyFFID, clinicFFID)

                Else
                    ReThrowException(ex)
                End If

            Catch fex As FaultException

                ReThrowException(fex)

            Catch ex As Exception

                Dim ret As MsgBoxResult = ReThrowException(ex)
                If ret = Nothing Then
                Else
                    If ret.Equals(MsgBoxResult.Retry) Then

                        authorizationKey = GetNDTAuthorizationKey(agencyFFID, clinicFFID)

                    Else
                        CloseApplication()

                    End If

                End If

            Finally

            End Try

            Return authorizationKey

        End Function

        ''' <summary>
        ''' Starts from Nothing rather than an empty entity. A failure path that assigns nothing
        ''' therefore returns Nothing.
        ''' </summary>
        Public Function GetBroadcastMessages() As BroadcastMessageDatasetEntity Implements ISystemAdminProxyService.GetBroadcastMessages

            Dim entity As BroadcastMessageDatasetEntity = Nothing
            Dim sessionID As Guid

            Try

                Using srvClient As New SystemAdminServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity = srvClient.GetBroadcastMessage(sessionID)

                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    entity = GetBroadcastMessages()

                Else
                    ReThrowException(ex)
                End If

            Catch fex As FaultException

                ReThrowException(fex)

            Catch ex As Exception
                Dim ret As MsgBoxResult = ReThrowException(ex)

                If ret = Nothing Then
                Else
                    If ret.Equals(MsgBoxResult.Retry) Then

                        entity = GetBroadcastMessages()

                    Else
                        CloseApplication()

                    End If

                End If

            Finally

            End Try

            Return entity

        End Function

        ''' <summary>
        ''' Every failure, including timeouts and faults, only aborts the client and falls through.
        ''' The caller receives Nothing, and no dialog, retry or re-authentication happens.
        ''' </summary>
        Public Function DisplayBroadcastMessages() As BroadcastMessageReadOnlyDatasetEntity Implements ISystemAdminProxyService.DisplayBroadcastMessages

            Dim entity As BroadcastMessageReadOnlyDatasetEntity = Nothing
            Dim sessionID As Guid

            ' The client is created outside the Try block, so a failure while constructing it for
            ' the endpoint propagates directly to the caller.
            Dim srvClient As New SystemAdminServiceClient(_endPoint)
            Try

                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                entity = srvClient.DisplayBroadCastMessage(sessionID)

                srvClient.Close()


            Catch tEx As TimeoutException
                If Not srvClient Is Nothing Then
                    srvClient.Abort()
                End If



            Catch ex As FaultException(Of TALMEBEXServiceException)
                If Not srvClient Is Nothing Then
                    srvClient.Abort()
                End If



            Catch fEx As FaultException
                If Not srvClient Is Nothing Then
                    srvClient.Abort()
                End If

            Catch ex As Exception
                If Not srvClient Is Nothing Then
                    srvClient.Abort()
                End If


            Finally

            End Try

            Return entity

        End Function

        ''' <summary>
        ''' The caller's entity is changed in place: its SessionID is overwritten with the work
        ''' item's current session before saving. The same object is reused by the retry and
        ''' re-authentication paths.
        ''' </summary>
        Public Function SaveBroadcastMessages(ByVal entity As BroadcastMessageDatasetEntity) As BroadcastMessageDatasetEntity Implements ISystemAdminProxyService.SaveBroadcastMessages

            Dim value As BroadcastMessageDatasetEntity = Nothing
            Dim sessionID As Guid

            Try

                Using srvClient As New SystemAdminServiceClient(_endPoint)
                    ' This is the only operation that checks for a missing work item before
                    ' reading SessionID. Without one, the entity is sent with whatever SessionID
                    ' it already carries.
                    If Not Me._workitem Is Nothing Then
                        If _workitem.Items.Contains("SessionID") Then
                            Dim currentSessionID As Guid = CType(_workitem.Items.Get("SessionID"), Guid)

                            If Not entity.SessionID.Equals(currentSessionID) Then
                                entity.SessionID = currentSessionID
                            End If
                        End If
                    End If

                    value = srvClient.SaveBroadcastMessage(entity)

                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)

                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim authenticationService As IAuthenticationService = Me._workitem.Services.Get(Of IAuthenticationService)(True)
                    authenticationService.Authenticate()

                    ' After re-authentication, the possibly new SessionID is copied onto the
                    ' entity before the recursive save. The recursive call also re-stamps it from
                    ' the work item.
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity.SessionID = sessionID

                    value = Me.SaveBroadcastMessages(entity)

                Else
                    ReThrowException(ex)
                End If

            Catch fex As FaultException

                ReThrowException(fex)

            Catch ex As Exception
                Dim ret As MsgBoxResult = ReThrowException(ex)

                If ret = Nothing Then
                Else
                    If ret.Equals(MsgBoxResult.Retry) Then

                        ' Retry resubmits the same entity object, already stamped with the current
                        ' SessionID by the failed attempt.
                        value = SaveBroadcastMessages(entity)

                    Else
                        CloseApplication()

                    End If

                End If

            Finally

            End Try

            Return value

        End Function

#End Region

#Region " IDisposable Support "
        Private disposedValue As Boolean = False        ' To detect redundant calls
#End Region
    End Class

End Namespace
