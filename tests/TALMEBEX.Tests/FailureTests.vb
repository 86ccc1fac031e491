Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports Xunit

''' <summary>The rules every proxy method rests on: new sign-in on an expired session, faults, endpoints.</summary>
<Collection("Back end")>
Public Class FailureTests

    ''' <summary>
    ''' With signedIn False the module has no SessionID item, so the first call meets an expired
    ''' session. The proxy then calls this LoadedModule's Authenticate, which counts one sign-in and
    ''' adds a new SessionID, and repeats the call. The "SetForLoginAgain" item is left True.
    ''' </summary>
    <Fact>
    Public Sub AnExpiredSessionSignsInAgainAndRepeatsTheCall()
        Dim loaded As New LoadedModule(signedIn:=False)

        Assert.NotNull(loaded.Proxy.GetSecurity())

        Assert.Equal(1, loaded.SignIns)
        Assert.Equal(True, loaded.Root.Items.Get("SetForLoginAgain"))
    End Sub

    <Fact>
    Public Sub AnExpiredSessionOnASaveStampsTheNewSessionOnTheEntity()
        Dim loaded As New LoadedModule(signedIn:=False)
        Dim entity As New ErrorMessagesDatasetEntity With {.ErrorMessageList = {New ErrorMessage With {.ID = Guid.NewGuid()}}}

        Dim saved = loaded.Proxy.SaveErrorMessages(entity)

        Assert.Equal(1, loaded.SignIns)
        ' The caller's entity and the returned one must both carry the SessionID that Authenticate
        ' put into Root. This shows the retry stamped the new session onto the entity it resent.
        Assert.Equal(loaded.SessionID, entity.SessionID)
        Assert.Equal(loaded.SessionID, saved.SessionID)
    End Sub

    <Fact>
    Public Sub SuppressingReloginRefusesAnExpiredSessionWithoutSigningIn()
        Dim loaded As New LoadedModule(signedIn:=False)

        ' Passing True suppresses the new sign-in. Each of the three calls therefore surfaces the
        ' refusal as a plain Exception, with no Authenticate call and no "SetForLoginAgain" item.
        Assert.StartsWith("Session does not exist", Assert.Throws(Of Exception)(Function() loaded.Proxy.GetPeerGroups(True)).Message)
        Assert.StartsWith("Session does not exist", Assert.Throws(Of Exception)(Function() loaded.Proxy.GetUIImages(True)).Message)
        Assert.StartsWith("Session does not exist", Assert.Throws(Of Exception)(Function() loaded.Proxy.GetEBTMessageTypesReadOnly(True)).Message)

        Assert.Equal(0, loaded.SignIns)
        Assert.False(loaded.Root.Items.Contains("SetForLoginAgain"))
    End Sub

    <Fact>
    Public Sub ATypedFaultBecomesAnExceptionWithTheFaultTextsAndErrorID()
        Dim unknownClinic = Guid.NewGuid()
        Dim loaded As New LoadedModule()

        Dim refused = Assert.Throws(Of Exception)(Function() loaded.Proxy.GetClinics(unknownClinic))

        Dim text = "No clinic has the ID " & unknownClinic.ToString() & "."
        ' The fault text appears twice, joined by a newline, so the expected message is the same
        ' text on two lines. The log key rides in Exception.Data("ErrorID"). A refusal on a valid
        ' session must not sign in again.
        Assert.Equal(text & vbNewLine & text, refused.Message)
        Assert.True(CInt(refused.Data("ErrorID")) > 0)
        Assert.Equal(0, loaded.SignIns)
    End Sub

    <Fact>
    Public Sub TheConnectedItemChoosesTheEndpoint()
        ' GetMyRunner reports the address the proxy chose. The "Connected" item given to
        ' LoadedModule picks the local endpoint when False and the remote one when True.
        Assert.EndsWith(":8742/SystemAdminLocalService", New LoadedModule(connected:=False).Proxy.GetMyRunner())
        Assert.EndsWith(":8741/SystemAdminService", New LoadedModule(connected:=True).Proxy.GetMyRunner())
    End Sub

End Class

''' <summary>Calls made while no back end answers: the "Back end" collection's stand-in is not up.</summary>
<Collection("No back end")>
Public Class UnreachableBackEndTests

    ''' <summary>
    ''' This proxy is built directly, with no WorkItem from LoadedModule. While nothing listens, the
    ''' save must throw instead of retrying.
    ''' </summary>
    <Fact>
    Public Sub WithoutAWorkItemAnUnreachableServerIsRethrownNotRetried()
        Dim proxy As New SystemAdminProxyService.SystemAdminProxyService()

        Assert.Throws(Of Exception)(Function() proxy.SaveBroadcastMessages(New BroadcastMessageDatasetEntity()))
    End Sub

End Class
