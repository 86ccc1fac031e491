Imports System.IO
Imports System.Text
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports Xunit

''' <summary>Look-ups, logs, numbers, laptop sync, e-mail and authorization keys, through the loaded module.</summary>
<Collection("Back end")>
Public Class LookupTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test loads its own module with a fresh
    ''' signed-in session. All of them still talk to the one host shared by the "Back end"
    ''' collection.
    ''' </summary>
    Private ReadOnly _proxy As TALMEBEX.SystemAdminProxyService.ISystemAdminProxyService = New LoadedModule().Proxy

    <Fact>
    Public Sub StartUpLookUpsComeFromTheSeeds()
        Assert.Contains(_proxy.GetAllStates().StateReadOnlyList, Function(s) s.StateAbbreviation = "NM")
        ' With a valid session, passing True (no new sign-in) returns the same three seeded peer
        ' groups as the default call.
        Assert.Equal(3, _proxy.GetPeerGroups().PeerGroupList.Length)
        Assert.Equal(3, _proxy.GetPeerGroups(True).PeerGroupList.Length)
        Assert.Contains(_proxy.GetEBTMessageTypesReadOnly().EBTMessageTypeCodeList, Function(t) t.EBTMessageTypeCd = "BAL")
        ' False gives all three seeded message types, just as the default does, so the flag does
        ' not filter the result while the session is valid.
        Assert.Equal(3, _proxy.GetEBTMessageTypesReadOnly(False).EBTMessageTypeCodeList.Length)
    End Sub

    <Fact>
    Public Sub ZipCodeLookUpGivesItsCountyStateAndCity()
        Dim lookUp = _proxy.GetZipCodeLookUp(87501)

        ' Each list holds exactly one row for this ZIP code, and the ZIP row itself is nested
        ' under the county, not at the top level.
        Assert.Equal("Santa Fe", lookUp.CountyList.Single().CountyName)
        Assert.Equal(87501, lookUp.CountyList.Single().ZipcodeList.Single().ZIPCODE)
        Assert.Equal("NM", lookUp.StateList.Single().StateAbbreviation)
        Assert.Equal("Santa Fe", lookUp.CityList.Single().CityName)
    End Sub

    <Fact>
    Public Sub ActiveSessionsAreThoseOfTheUser()
        ' Sessions are looked up by user name. One user has two seeded read-only sessions; the
        ' other has one editable session, checked by its staff person ID.
        Assert.Equal(2, _proxy.GetActiveSessionReadOnly("jgarcia").ActiveSessionReadOnlyList.Length)
        Assert.Equal(New Guid("00000000-0000-0000-0000-000000001202"), _proxy.GetActiveSession("mlee").ActiveSessionList.Single().StfP_ID)
    End Sub

    <Fact>
    Public Sub ARefusedCallIsLoggedAndItsErrorReadBack()
        Dim unknownUser = Guid.NewGuid()
        Dim refused = Assert.Throws(Of Exception)(Function() _proxy.GetUser(unknownUser))
        ' The refusal carries its log key in Exception.Data("ErrorID"). That key finds exactly one
        ' logged row within today, whose Description is the fault text.
        Dim errorId = CInt(refused.Data("ErrorID"))

        Dim logged = _proxy.SearchErrorLogs(errorId, Nothing, Nothing, Date.Today, Date.Now, Nothing, Nothing).SearchErrorLogsList.Single()
        Assert.Equal("No user has the ID " & unknownUser.ToString() & ".", logged.Description)
        ' GetTheError returns bytes; decoded as UTF-8, they begin with the same Description as the
        ' logged row.
        Assert.StartsWith(logged.Description, Encoding.UTF8.GetString(_proxy.GetTheError(errorId)))
    End Sub

    <Fact>
    Public Sub SynchAndBatchLogsAreSearchedByDate()
        ' The synch rows in the range come back as one per user, in the order checked here.
        Dim synchs = _proxy.SearchSynchLog(New Date(2026, 11, 1), New Date(2026, 11, 8, 16, 5, 0)).SynchLogResultList
        Assert.Equal({"jgarcia", "mlee"}, synchs.Select(Function(s) s.UserID).ToArray())

        ' From 10 November 01:05 to the end of 12 November: the finished batch and its error.
        Dim batches = _proxy.SearchBatchLog("EBTFILE", New Date(2026, 11, 10), New Date(1, 1, 1, 1, 5, 0), New Date(2026, 11, 12), Nothing).BatchLogResultList
        ' The start is passed as a date plus a separate time-of-day value, which is why the fourth
        ' argument has year 1. The rows must come back as END, then ERROR.
        Assert.Equal({"END", "ERROR"}, batches.Select(Function(b) b.RecordCd).ToArray())
    End Sub

    <Fact>
    Public Sub EBTMessageLogsAreFilteredAndSaved()
        Dim first = New Date(2026, 11, 1)
        Dim last = New Date(2026, 11, 30)
        Dim none As New List(Of String)

        ' Zeros and empty lists act as no filter and give all four rows in the month. 4411 in the
        ' fifth argument narrows the result to two rows. "ADD" with results "REJ" or "ERR" leaves
        ' one row, and 1 in the last argument also leaves one.
        Assert.Equal(4, _proxy.GetEBTMessageLogs(first, first, last, last, 0, none, none, 0).EBTMessageLogList.Length)
        Assert.Equal(2, _proxy.GetEBTMessageLogs(first, first, last, last, 4411, none, none, 0).EBTMessageLogList.Length)
        Assert.Equal(New Guid("00000000-0000-0000-0000-000000000704"), _proxy.GetEBTMessageLogs(first, first, last, last, 0, New List(Of String) From {"ADD"}, New List(Of String) From {"REJ", "ERR"}, 0).EBTMessageLogList.Single().ID)
        Assert.Single(_proxy.GetEBTMessageLogs(first, first, last, last, 0, none, none, 1).EBTMessageLogList)

        Dim log As New EBTMessageLog With {.ID = Guid.NewGuid(), .EBTMessageTypeCd = "BAL", .EBTMessageDt = DateTimeOffset.Now}
        ' The saved log must appear in the list the save returns, matched by its new ID.
        Assert.Contains(_proxy.SaveEBTMessageLogs(New EBTMessageLogDatasetEntity With {.EBTMessageLogList = {log}}).EBTMessageLogList, Function(l) l.ID = log.ID)
    End Sub

    <Fact>
    Public Sub ForwardFacingIdsAdvanceByOneAndFINumbersDoNotOverlap()
        ' Each ForwardFacingID getter advances its counter as it reads. Two calls in a row return
        ' the same Name with LastID one higher.
        For Each getId In New Func(Of ForwardFacingIDDatasetEntity)() {AddressOf _proxy.GetFamilyForwardFacingID, AddressOf _proxy.GetMemberForwardFacingID, AddressOf _proxy.GetErrorForwardFacingID, AddressOf _proxy.GetFIForwardFacingID}
            Dim before = getId().ForwardFacingIDList.Single()
            Dim after = getId().ForwardFacingIDList.Single()
            Assert.Equal(before.Name, after.Name)
            Assert.Equal(before.LastID + 1, after.LastID)
        Next

        Dim firstBlock = _proxy.GetFINumber(10)
        Dim secondBlock = _proxy.GetFINumber(5)
        ' GetFINumber reserves a block of the size asked for, so blocks do not overlap. For
        ' example, if the first call returns 500 for 10 numbers, the next call starts at 510.
        Assert.Equal(firstBlock + 10, secondBlock)
    End Sub

    <Fact>
    Public Sub ADisconnectedDiffgramIsUnappliedUntilItsDeltaIsRemoved()
        ' A unique dataset name keeps diffgrams saved by other tests on the shared host out of
        ' GetUnappliedDeltas.
        Dim dataset = "Dataset" & Guid.NewGuid().ToString("N")
        Assert.True(_proxy.SaveDisconnectedDiffgram(New SALaptopDiffgram With {.ID = Guid.NewGuid(), .DatasetNm = dataset, .LaptopMachNm = "LAPTOP7", .Diffgram = {1}}))

        Dim unapplied = _proxy.GetUnappliedDeltas(dataset)
        Assert.Equal("LAPTOP7", unapplied.LaptopDiffgramList.Single().LaptopMachNm)

        ' Removal is done by passing the rows in LaptopDiffgramDeletedList. The save returns what
        ' is still unapplied, which must be empty, and a fresh read must agree.
        Dim remaining = _proxy.SaveUnappliedDeltas(dataset, New UnappliedDeltaDatasetEntity With {.LaptopDiffgramDeletedList = unapplied.LaptopDiffgramList})
        Assert.Empty(remaining.LaptopDiffgramList)
        Assert.Empty(_proxy.GetUnappliedDeltas(dataset).LaptopDiffgramList)
    End Sub

    <Fact>
    Public Sub AnEmailLandsInThePickupFolder()
        Dim subject = "Report " & Guid.NewGuid().ToString("N")

        Assert.True(_proxy.SendEmail(New EMailMessage With {.FromAddress = "admin@example.org", .ToAddresses = {"clinic@example.org"}, .Subject = subject, .Body = "Monthly report attached."}))

        ' The message is written as a file in "mail" under the test's base directory. The unique
        ' subject picks out exactly one file, even when earlier runs left others there.
        Dim folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "mail")
        Assert.Single(Directory.GetFiles(folder), Function(f) File.ReadAllText(f).Contains(subject))
    End Sub

    <Fact>
    Public Sub AuthorizationKeysAreRefusedAndNoneIsHeld()
        Assert.Throws(Of Exception)(Function() _proxy.GetNDTAuthorizationKey(3, 12))
        Assert.Throws(Of Exception)(Function() _proxy.GetAuthorizationKeyMessage(12, Nothing))
        ' The If turns a Nothing list into an empty array, so both "no list" and "empty list"
        ' pass.
        Assert.Empty(If(_proxy.GetAuthorizationKeys().AuthorizationKeysList, {}))
    End Sub

End Class
