Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports Xunit

''' <summary>The maintenance screens' get, new and save calls, through the loaded module.</summary>
<Collection("Back end")>
Public Class MaintenanceTests

    ''' <summary>
    ''' A new LoadedModule is built per test, but saved rows stay on the one shared host across
    ''' tests. That is why every entity gets a fresh Guid and every read-back picks its row by ID.
    ''' </summary>
    Private ReadOnly _proxy As TALMEBEX.SystemAdminProxyService.ISystemAdminProxyService = New LoadedModule().Proxy

    <Fact>
    Public Sub ErrorMessagesAreSavedAndReadBack()
        ' The message goes in with isNew True. After the save, the returned copy must have isNew
        ' cleared and a later GetErrorMessages must hold its description.
        Dim message As New ErrorMessage With {.ID = Guid.NewGuid(), .PublicErrorCd = 4101, .PublicErrorDc = "Clinic is closed", .isNew = True}

        Dim saved = _proxy.SaveErrorMessages(New ErrorMessagesDatasetEntity With {.ErrorMessageList = {message}})

        Assert.False(saved.ErrorMessageList.Single(Function(m) m.ID = message.ID).isNew)
        Assert.Equal("Clinic is closed", _proxy.GetErrorMessages().ErrorMessageList.Single(Function(m) m.ID = message.ID).PublicErrorDc)
    End Sub

    <Fact>
    Public Sub ListManagementKeepsCodeTypesWithTheirCodes()
        ' The Code rows travel nested inside their CodeType. One save of the type stores its codes
        ' too, and they are read back through the type's ID.
        Dim codeType As New CodeType With {.ID = Guid.NewGuid(), .ShortDc = "LANG", .CodeList = {New Code With {.ID = Guid.NewGuid(), .AssignedCd = "ES", .LongDc = "Spanish"}}}

        _proxy.SaveListManagement(New ListManagementDatasetEntity With {.CodeTypeList = {codeType}})

        Assert.Equal("Spanish", _proxy.GetListManagement().CodeTypeList.Single(Function(c) c.ID = codeType.ID).CodeList.Single().LongDc)
    End Sub

    <Fact>
    Public Sub LocalAgenciesAreCreatedSavedFoundAndDeleted()
        ' GetNewLocalAgency hands out an unsaved agency that already has an ID and isNew True. The
        ' test fills in Name and FFLocalAgencyID before saving.
        Dim created = _proxy.GetNewLocalAgency().LocalAgencyList.Single()
        Assert.True(created.isNew)
        created.Name = "Mesa Agency " & created.ID.ToString("N")
        created.FFLocalAgencyID = 21
        Dim other As New LocalAgency With {.ID = Guid.NewGuid(), .Name = "Other Agency " & Guid.NewGuid().ToString("N"), .FFLocalAgencyID = 22}

        ' SaveLocalAgency saves by key with the agency's own ID. SaveLocalAgencies then saves a
        ' second list, whose result must still hold the first agency.
        _proxy.SaveLocalAgency(created.ID, New LocalAgenciesEntity With {.LocalAgencyList = {created}})
        Dim saved = _proxy.SaveLocalAgencies(New LocalAgenciesEntity With {.LocalAgencyList = {other}})

        ' Keyed saves merge: the agency saved first is still held beside the second.
        Assert.Contains(saved.LocalAgencyList, Function(a) a.ID = created.ID)
        Assert.Equal(created.Name, _proxy.GetLocalAgency(created.ID).LocalAgencyList.Single().Name)
        Assert.Contains(_proxy.GetLocalAgencies().LocalAgencyList, Function(a) a.ID = other.ID)
        ' The name is matched without regard to case. The upper-cased Guid text finds the agency
        ' whose name holds it in lower case, together with FFLocalAgencyID 21.
        Assert.Equal(created.ID, _proxy.SearchLocalAgency(created.ID.ToString("N").ToUpper(), 21, Nothing).LocalAgencySearchList.Single().ID)

        ' Deletion goes through LocalAgencyDeletedList on a save, not through a separate call.
        _proxy.SaveLocalAgencies(New LocalAgenciesEntity With {.LocalAgencyDeletedList = {other}})
        Assert.DoesNotContain(_proxy.GetLocalAgencies().LocalAgencyList, Function(a) a.ID = other.ID)
    End Sub

    <Fact>
    Public Sub GetSearchLocalAgenciesAppliesEachFilterGiven()
        Dim mark = Guid.NewGuid().ToString("N")
        Dim north As New LocalAgency With {.ID = Guid.NewGuid(), .Name = "North " & mark, .FFLocalAgencyID = 31, .Status = "A"}
        Dim south As New LocalAgency With {.ID = Guid.NewGuid(), .Name = "South " & mark, .FFLocalAgencyID = 32, .Status = "I"}
        ' The shared mark in both names lets each search below ignore agencies saved by other
        ' tests.
        _proxy.SaveLocalAgencies(New LocalAgenciesEntity With {.LocalAgencyList = {north, south}})

        ' Each argument that is not Nothing narrows the result. The mark alone gives both
        ' agencies, 32 gives south, and "A" gives north. 31 with "I" matches neither, so the
        ' result is empty.
        Assert.Equal(2, _proxy.GetSearchLocalAgencies(mark.ToUpper(), Nothing, Nothing).LocalAgencyList.Length)
        Assert.Equal(south.ID, _proxy.GetSearchLocalAgencies(mark, 32, Nothing).LocalAgencyList.Single().ID)
        Assert.Equal(north.ID, _proxy.GetSearchLocalAgencies(mark, Nothing, "A").LocalAgencyList.Single().ID)
        Assert.Empty(_proxy.GetSearchLocalAgencies(mark, 31, "I").LocalAgencyList)
    End Sub

    <Fact>
    Public Sub ClinicsAreCreatedSavedSearchedAndTheirFamiliesTransferred()
        Dim mark = Guid.NewGuid().ToString("N")
        ' GetNewClinics gives one unsaved clinic. Its FamilyClinicList is then given one family
        ' linked back through Cln_ID.
        Dim first = _proxy.GetNewClinics().ClinicList.Single()
        Assert.True(first.isNew)
        first.Name = "First " & mark
        first.FFLocalAgencyID = 41
        first.FamilyClinicList = {New FamilyClinic With {.ID = Guid.NewGuid(), .BFam_ID = Guid.NewGuid(), .Cln_ID = first.ID}}
        ' Apart from the name, this clinic differs from the first only by StatusEndDt a day in the
        ' past. The search on "I" below expects only this clinic.
        Dim closed As New Clinic With {.ID = Guid.NewGuid(), .Name = "Closed " & mark, .FFLocalAgencyID = 41, .StatusEndDt = DateTimeOffset.Now.AddDays(-1)}

        _proxy.SaveClinics(first.ID, New ClinicsDatasetEntity With {.ClinicList = {first}})
        _proxy.SaveClinics(closed.ID, New ClinicsDatasetEntity With {.ClinicList = {closed}})

        Assert.Equal(first.Name, _proxy.GetClinics(first.ID).ClinicList.Single().Name)
        ' With the first argument Nothing, filtering on the mark and FFLocalAgencyID 41 returns
        ' both clinics.
        Assert.Equal(2, _proxy.SearchClinic(Nothing, mark, 41, Nothing).ClinicSearchList.Length)
        Assert.Equal(closed.ID, _proxy.SearchClinic(Nothing, mark, Nothing, "I").ClinicSearchList.Single().ID)

        Dim stfpId = Guid.NewGuid()
        ' The families linked to the first clinic move to the closed one, and stfpId is recorded
        ' as the staff person who made the change.
        _proxy.TransferFamily(first.ID, closed.ID, stfpId)

        Assert.Empty(_proxy.GetClinics(first.ID).ClinicList.Single().FamilyClinicList)
        ' The clinic is read with an unrelated Guid first and its own ID second. The moved link
        ' must now point at it and carry the stfpId from the transfer.
        Dim moved = _proxy.GetClinics(Guid.NewGuid(), closed.ID).ClinicList.Single().FamilyClinicList.Single()
        Assert.Equal(closed.ID, moved.Cln_ID)
        Assert.Equal(stfpId, moved.ModifyStfpID)
    End Sub

    <Fact>
    Public Sub UITemplatesAndImagesAreSavedAndReadBack()
        Dim template As New UIOutputTemplate With {.ID = Guid.NewGuid(), .Name = "Certification letter", .Body = "Dear {0}"}
        Dim image As New UIOutputImage With {.ID = Guid.NewGuid(), .ImageTypeCd = "LOGO", .OutputImage = {1, 2, 3}}

        _proxy.SaveUITemplates(New UITemplatesDatasetEntity With {.UIOutputTemplateList = {template}})
        _proxy.SaveUIImages(New UIImagesDatasetEntity With {.UIOutputImageList = {image}})

        Assert.Equal("Dear {0}", _proxy.GetUITemplates().UIOutputTemplateList.Single(Function(t) t.ID = template.ID).Body)
        ' The image bytes are compared by content. GetUIImages(True) with a valid session must
        ' also return the saved image.
        Assert.Equal(New Byte() {1, 2, 3}, _proxy.GetUIImages().UIOutputImageList.Single(Function(i) i.ID = image.ID).OutputImage)
        Assert.Contains(_proxy.GetUIImages(True).UIOutputImageList, Function(i) i.ID = image.ID)
    End Sub

    <Fact>
    Public Sub SystemParametersAreSavedAndReadBack()
        Dim parameter As New SystemParameter With {.ID = Guid.NewGuid(), .Name = "SessionTimeout", .IntegerValue = 20}
        _proxy.SaveSystemParameters(New SystemParametersEntity With {.SystemParameterList = {parameter}})
        ' The parameter is read back by ID through GetSystemParmeters, and its IntegerValue must
        ' still be 20.
        Assert.Equal(20, _proxy.GetSystemParmeters().SystemParameterList.Single(Function(p) p.ID = parameter.ID).IntegerValue)
    End Sub

    <Fact>
    Public Sub SecurityKeepsRolesAndUnits()
        Dim role As New SecurityRole With {.ID = Guid.NewGuid(), .Name = "Clerk"}
        Dim unit As New SecurityUnit With {.ID = Guid.NewGuid(), .Name = "Certification"}
        ' Roles and units travel in one entity and are stored by one call.
        _proxy.SaveSecurity(New SecurityDatasetEntity With {.SecurityRoleList = {role}, .SecurityUnitList = {unit}})

        Dim security = _proxy.GetSecurity()
        Assert.Equal("Clerk", security.SecurityRoleList.Single(Function(r) r.ID = role.ID).Name)
        Assert.Equal("Certification", security.SecurityUnitList.Single(Function(u) u.ID = unit.ID).Name)
    End Sub

    <Fact>
    Public Sub CacheConfigurationIsSavedAndReadBack()
        Dim config As New CacheConfig With {.ID = Guid.NewGuid(), .CacheKey = "States", .InMemory = True}
        _proxy.SaveCacheConfig(New CacheConfigDatasetEntity With {.CacheConfigList = {config}})
        Assert.True(_proxy.GetCacheConfigs().CacheConfigList.Single(Function(c) c.ID = config.ID).InMemory)
    End Sub

    <Fact>
    Public Sub FoodRulesAreSavedAndReadBack()
        Dim rule As New FoodRule With {.ID = Guid.NewGuid(), .Name = "Whole grains", .MaxConstraintNr = 36D}
        _proxy.SaveFoodRules(New FoodRulesDatasetEntity With {.FoodRuleList = {rule}})
        ' The decimal limit 36D must come back unchanged.
        Assert.Equal(36D, _proxy.GetFoodRules().FoodRuleList.Single(Function(r) r.ID = rule.ID).MaxConstraintNr)
    End Sub

    <Fact>
    Public Sub SynchAdminGroupsAreSavedAndReadBack()
        Dim group As New SyncGroup With {.ID = Guid.NewGuid(), .GroupID = 9, .FFLocalAgencyID = 3}
        _proxy.SaveSynchAdmin(New SynchAdminDatasetEntity With {.SyncGroupList = {group}})
        ' The expected 9 is cast with CShort so Assert.Equal compares values of the same type as
        ' GroupID.
        Assert.Equal(CShort(9), _proxy.GetSynchAdmin().SyncGroupList.Single(Function(g) g.ID = group.ID).GroupID)
    End Sub

    <Fact>
    Public Sub OnlyCurrentBroadcastMessagesAreDisplayed()
        ' The current message started an hour ago and has no EndDtTm, while the expired one ended
        ' a day ago. Both are stored, but only the current one must be displayed.
        Dim current As New BroadcastMessage With {.ID = Guid.NewGuid(), .Title = "Maintenance", .StartDtTm = DateTimeOffset.Now.AddHours(-1)}
        Dim expired As New BroadcastMessage With {.ID = Guid.NewGuid(), .Title = "Old", .StartDtTm = DateTimeOffset.Now.AddDays(-2), .EndDtTm = DateTimeOffset.Now.AddDays(-1)}

        _proxy.SaveBroadcastMessages(New BroadcastMessageDatasetEntity With {.BroadcastMessageList = {current, expired}})

        Assert.Equal(2, _proxy.GetBroadcastMessages().BroadcastMessageList.Count(Function(m) m.ID = current.ID OrElse m.ID = expired.ID))
        Dim displayed = _proxy.DisplayBroadcastMessages().BroadcastMessageReadOnlyList
        Assert.Contains(displayed, Function(m) m.ID = current.ID)
        Assert.DoesNotContain(displayed, Function(m) m.ID = expired.ID)
    End Sub

    <Fact>
    Public Sub SystemMessagesAreThoseOfTheBusinessArea()
        ' A unique area code means only this test's message matches GetSystemMessages. The
        ' read-only row exposes CategoryCd as Category.
        Dim area = "AREA" & Guid.NewGuid().ToString("N")
        Dim inArea As New Message With {.ID = Guid.NewGuid(), .Title = "Inventory due", .BusinessServiceCd = area, .CategoryCd = "NOTICE"}
        Dim elsewhere As New Message With {.ID = Guid.NewGuid(), .Title = "Other", .BusinessServiceCd = "ELSEWHERE"}

        _proxy.SaveMessages(New MessagesEntity With {.MessageList = {inArea, elsewhere}})

        Assert.Contains(_proxy.GetMessages().MessageList, Function(m) m.ID = elsewhere.ID)
        Dim shown = _proxy.GetSystemMessages(area).MessageReadOnlyList.Single()
        Assert.Equal("Inventory due", shown.Title)
        Assert.Equal("NOTICE", shown.Category)
    End Sub

    <Fact>
    Public Sub UsersAreCreatedSavedAndSearched()
        Dim user = _proxy.GetNewUser().StaffPersonList.Single()
        Assert.True(user.isNew)
        ' UserID and LastName are made unique from the ID so the searches below find only this
        ' user.
        user.UserID = "u" & user.ID.ToString("N")
        user.FirstName = "Rosa"
        user.LastName = "Quintana" & user.ID.ToString("N")
        user.UserClinicsList = {New UserClinics With {.ID = Guid.NewGuid(), .FFLocalAgencyID = 51, .StfP_ID = user.ID}}

        _proxy.SaveUser(user.ID, New UserDatasetEntity With {.StaffPersonList = {user}})

        Assert.Equal("Rosa", _proxy.GetUser(user.ID).StaffPersonList.Single().FirstName)
        Assert.Contains(_proxy.GetAllUsers().StaffPersonList, Function(u) u.ID = user.ID)
        ' First and last name match without regard to case, and the number filters on the user's
        ' clinic agency. The same user is not found with 52, because its clinic has 51.
        Dim found = _proxy.SearchStaffPersons(Nothing, "rosa", user.LastName.ToLower(), 51).StaffPersonSearchResultList.Single()
        Assert.Equal(user.UserID, found.UserId)
        Assert.Empty(_proxy.SearchStaffPersons(user.UserID, Nothing, Nothing, 52).StaffPersonSearchResultList)
    End Sub

    <Fact>
    Public Sub SignaturesAreFoundByBenefitFamily()
        Dim family = Guid.NewGuid()
        Dim mine As New SignatureImage With {.ID = Guid.NewGuid(), .BFam_ID = family, .CapturedImage = {7, 7}}
        Dim other As New SignatureImage With {.ID = Guid.NewGuid(), .BFam_ID = Guid.NewGuid()}

        _proxy.SaveSignatureCapture(New SignatureCaptureDataSetEntity With {.SignatureImageList = {mine, other}})

        Assert.Contains(_proxy.GetSignatureCapture().SignatureImageList, Function(s) s.ID = other.ID)
        ' Only signatures whose BFam_ID equals the family come back, so the other signature is
        ' left out.
        Assert.Equal(mine.ID, _proxy.GetSignatureCaptureByBenefitFamily(family).SignatureImageList.Single().ID)
    End Sub

    <Fact>
    Public Sub EBTOnlineFileSequenceNumbersAreSavedAndReadBack()
        Dim sequence As New EBTOnlineFileSequence With {.ID = Guid.NewGuid(), .BatchCd = "EBTFILE", .NextID = 318}
        _proxy.SaveEBTOnlineFileSequenceNumbers(New EBTOnlineFileSequenceEntity With {.EBTOnlineFileSequenceList = {sequence}})
        ' The NextID value 318 must be read back unchanged for this sequence's ID.
        Assert.Equal(318, _proxy.GetEBTOnlineFileSequenceNumbers().EBTOnlineFileSequenceList.Single(Function(s) s.ID = sequence.ID).NextID)
    End Sub

End Class
