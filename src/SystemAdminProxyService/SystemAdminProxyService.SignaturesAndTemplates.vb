Imports TALMEBEX.Services.Base.BusinessObjects
Imports TALMEBEX.Services.Base.Helpers
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports System.ServiceModel
Imports System.Windows.Forms

Namespace SystemAdminProxyService
Partial Public Class SystemAdminProxyService
    Implements ISystemAdminProxyService, IDisposable

#Region " Get Methods "
#Region "Get SignatureCapture by BenefitFamily Entity"
    ''' <summary>
    ''' Gets a SignatureCapture By BenefitFamily Entity
    ''' </summary>
    ''' <returns>SignatureCapture Entity</returns>
    Public Function GetSignatureCaptureByBenefitFamily(ByVal benefitFamilyID As Guid) As SignatureCaptureDataSetEntity _
Implements ISystemAdminProxyService.GetSignatureCaptureByBenefitFamily
        ' Callers get this empty entity back when the call fails and no branch assigns a result.
        Dim _signaturecapture As New SignatureCaptureDataSetEntity
        Try
            Using client As New SystemAdminServiceClient(_endPoint)
                Dim _sessionID As New Guid

                ' There is no null check on _workitem here, unlike in the save methods, so it must
                ' be set before any get or search call. Without a "SessionID" item, the call goes
                ' out with a new, empty Guid.
                If _workitem.Items.Contains("SessionID") Then
                    _sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                _signaturecapture = client.GetSignatureCaptureByBenefitFamily(_sessionID, benefitFamilyID)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            ' Session expiry is recognised only by this exact message text, compared without case
            ' under the current culture. A TALMEBEXServiceException fault with any other wording
            ' is passed to ReThrowException and is not retried.
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' The flag is added to the root work item before Authenticate runs, so the shell
                ' can tell that this login is a repeat login, not the first one.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain") 'notify Shell app to notify that a call is being made for login again
                Dim auth As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                auth.Authenticate()
                ' The Using block has already disposed the failed client, so this nested call
                ' opens a fresh one. A retry follows every session fault, so if logging in still
                ' leaves no valid session the calls keep nesting.
                _signaturecapture = GetSignatureCaptureByBenefitFamily(benefitFamilyID) 'try to get the entity again once authenticated
            Else
                ReThrowException(ex)
            End If

        Catch ex As FaultException
            ' FaultException(Of T) derives from FaultException, so the typed catch must stay above
            ' this one or session faults would land here. ReThrowException's return value is not
            ' used here, so these faults never lead to a retry or a close from this method.
            ReThrowException(ex)

        Catch ex As Exception
            Dim _result As MsgBoxResult
            _result = ReThrowException(ex)
            If Not _result = Nothing Then
                ' Retry repeats the whole call as a nested call of this method, and any other
                ' answer closes the application. There is no retry count, so each Retry adds one
                ' more level of nesting.
                If _result.Equals(MsgBoxResult.Retry) Then
                    _signaturecapture = GetSignatureCaptureByBenefitFamily(benefitFamilyID)  'Call same method and hope for the best
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try
        Return _signaturecapture
    End Function

#End Region

#End Region

#Region " Save Methods "
#Region "Save SignatureCapture Entity"
    ''' <summary>
    ''' Saves a signaturecapture entity
    ''' </summary>
    ''' <returns>signaturecapture Entity</returns>
    Public Function SaveSignatureCapture(ByVal entity As SignatureCaptureDataSetEntity) As SignatureCaptureDataSetEntity _
Implements ISystemAdminProxyService.SaveSignatureCapture
        Dim _signaturecapture As New SignatureCaptureDataSetEntity
        Try
            Using client As New SystemAdminServiceClient(_endPoint)
                ' A missing _workitem or "SessionID" item is tolerated here, and the entity is
                ' then sent with whatever SessionID it already carries.
                If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                    Dim sessionID As New Guid
                    'The below code is to make sure all data has the same sessionID as is set in the workitem
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    If Not entity.SessionID.Equals(sessionID) Then entity.SessionID = sessionID
                End If
                _signaturecapture = client.SaveSignatureCapture(entity)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain") 'notify Shell app to notify that a call is being made for login again
                Dim auth As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                auth.Authenticate()
                ' The entity still holds the session ID the service just rejected, so it must be
                ' refreshed from the work item after logging in. Otherwise the retry would send
                ' the rejected ID again.
                Dim _sessionID As New Guid
                If _workitem.Items.Contains("SessionID") Then
                    _sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                ' Unlike the sync before the call, this overwrites the ID unconditionally. If
                ' login left no "SessionID" item, a new, empty Guid is written into the entity.
                entity.SessionID = _sessionID
                _signaturecapture = SaveSignatureCapture(entity) 'try to save once authenticated
            Else
                ReThrowException(ex)
            End If

        Catch ex As FaultException
            ReThrowException(ex)

        Catch ex As Exception
            Dim _result As MsgBoxResult
            _result = ReThrowException(ex)
            If Not _result = Nothing Then
                If _result.Equals(MsgBoxResult.Retry) Then
                    ' The retry syncs the entity's SessionID from the work item again before
                    ' sending, and it re-sends the same entity instance.
                    _signaturecapture = SaveSignatureCapture(entity) 'Call the same method and hope for the best
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try
        Return _signaturecapture
    End Function

#End Region

#End Region

#Region " Search Methods "
#Region "Search StaffPersons"
    ''' <summary>
    ''' Searches staff persons
    ''' </summary>
    ''' <returns>UserSearchResults Entity</returns>
    Public Function SearchStaffPersons(ByVal userId As String, ByVal firstName As String, ByVal lastName As String, ByVal localAgencyId As Nullable(Of Integer)) As UserSearchResultsDatasetEntity _
Implements ISystemAdminProxyService.SearchStaffPersons
        ' An empty results entity is returned when the search fails and no branch assigns a
        ' result.
        Dim _searchResults As New UserSearchResultsDatasetEntity
        Try
            Using client As New SystemAdminServiceClient(_endPoint)
                Dim _sessionID As New Guid

                If _workitem.Items.Contains("SessionID") Then
                    _sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                ' All four filters go to the service as given, including a Nothing localAgencyId.
                ' No filtering or validation is done on this side.
                _searchResults = client.SearchStaffPersons(_sessionID, userId, firstName, lastName, localAgencyId)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain") 'notify Shell app to notify that a call is being made for login again
                Dim auth As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                auth.Authenticate()
                _searchResults = SearchStaffPersons(userId, firstName, lastName, localAgencyId) 'try to search again once authenticated
            Else
                ReThrowException(ex)
            End If

        Catch ex As FaultException
            ReThrowException(ex)

        Catch ex As Exception
            Dim _result As MsgBoxResult
            _result = ReThrowException(ex)
            If Not _result = Nothing Then
                If _result.Equals(MsgBoxResult.Retry) Then
                    _searchResults = SearchStaffPersons(userId, firstName, lastName, localAgencyId)  'Call same method and hope for the best
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try
        Return _searchResults
    End Function

#End Region

#End Region

#Region " SynchAdmin Methods "
#Region "Get SynchAdmin Entity"
    ''' <summary>
    ''' Gets the SynchAdmin Entity
    ''' </summary>
    ''' <returns>SynchAdmin Entity</returns>
    Public Function GetSynchAdmin() As SynchAdminDatasetEntity _
Implements ISystemAdminProxyService.GetSynchAdmin
        ' This starts as Nothing, unlike the other getters, so a failed call that assigns nothing
        ' returns Nothing instead of an empty entity.
        Dim _synchAdmin As SynchAdminDatasetEntity = Nothing
        Try
            Using client As New SystemAdminServiceClient(_endPoint)
                Dim _sessionID As New Guid

                If _workitem.Items.Contains("SessionID") Then
                    _sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                _synchAdmin = client.GetSynchAdmin(_sessionID)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain") 'notify Shell app to notify that a call is being made for login again
                Dim auth As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                auth.Authenticate()
                _synchAdmin = GetSynchAdmin() 'try to get the entity again once authenticated
            Else
                ReThrowException(ex)
            End If

        Catch ex As FaultException
            ReThrowException(ex)

        Catch ex As Exception
            Dim _result As MsgBoxResult
            _result = ReThrowException(ex)
            If Not _result = Nothing Then
                If _result.Equals(MsgBoxResult.Retry) Then
                    _synchAdmin = GetSynchAdmin()  'Call same method and hope for the best
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try
        Return _synchAdmin
    End Function

#End Region

#Region "Save SynchAdmin Entity"
    ''' <summary>
    ''' Saves a SynchAdmin entity
    ''' </summary>
    ''' <returns>SynchAdmin Entity</returns>
    Public Function SaveSynchAdmin(ByVal entity As SynchAdminDatasetEntity) As SynchAdminDatasetEntity _
Implements ISystemAdminProxyService.SaveSynchAdmin
        ' This starts as Nothing, unlike SaveSignatureCapture and SaveUITemplates, so a failed
        ' save that assigns nothing returns Nothing.
        Dim _synchAdmin As SynchAdminDatasetEntity = Nothing
        Try
            Using client As New SystemAdminServiceClient(_endPoint)
                If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                    Dim sessionID As New Guid
                    'The below code is to make sure all data has the same sessionID as is set in the workitem
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    If Not entity.SessionID.Equals(sessionID) Then entity.SessionID = sessionID
                End If
                _synchAdmin = client.SaveSynchAdmin(entity)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain") 'notify Shell app to notify that a call is being made for login again
                Dim auth As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                auth.Authenticate()
                Dim _sessionID As New Guid
                If _workitem.Items.Contains("SessionID") Then
                    _sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                entity.SessionID = _sessionID
                _synchAdmin = SaveSynchAdmin(entity) 'try to save once authenticated
            Else
                ReThrowException(ex)
            End If

        Catch ex As FaultException
            ReThrowException(ex)

        Catch ex As Exception
            Dim _result As MsgBoxResult
            _result = ReThrowException(ex)
            If Not _result = Nothing Then
                If _result.Equals(MsgBoxResult.Retry) Then
                    _synchAdmin = SaveSynchAdmin(entity) 'Call the same method and hope for the best
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try
        Return _synchAdmin
    End Function

#End Region

#End Region

#Region " Disposable Interface "

    ''' <summary>
    ''' Clients exist only inside each call, so the instance holds nothing to release; only the
    ''' disposed flag is recorded.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

#Region " AuthorizationKeys Methods "
#Region "Get AuthorizationKeys Entity"
    ''' <summary>
    ''' Gets the AuthorizationKeys Entity
    ''' </summary>
    ''' <returns>AuthorizationKeys Entity</returns>
    Public Function GetAuthorizationKeys() As AuthorizationKeysDataSetEntity _
Implements ISystemAdminProxyService.GetAuthorizationKeys
        ' An empty keys entity is returned when the call fails and no branch assigns a result.
        Dim _authorizationKeys As New AuthorizationKeysDataSetEntity
        Try
            Using client As New SystemAdminServiceClient(_endPoint)
                Dim _sessionID As New Guid

                If _workitem.Items.Contains("SessionID") Then
                    _sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                _authorizationKeys = client.GetAuthorizationKeys(_sessionID)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain") 'notify Shell app to notify that a call is being made for login again
                Dim auth As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                auth.Authenticate()
                _authorizationKeys = GetAuthorizationKeys() 'try to get the entity again once authenticated
            Else
                ReThrowException(ex)
            End If

        Catch ex As FaultException
            ReThrowException(ex)

        Catch ex As Exception
            Dim _result As MsgBoxResult
            _result = ReThrowException(ex)
            If Not _result = Nothing Then
                If _result.Equals(MsgBoxResult.Retry) Then
                    _authorizationKeys = GetAuthorizationKeys()  'Call same method and hope for the best
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try
        Return _authorizationKeys
    End Function

#End Region

#End Region

#Region " UITemplates Methods "
#Region "Get UITemplates Entity"
    ''' <summary>
    ''' Gets the UITemplates Entity
    ''' </summary>
    ''' <returns>UITemplates Entity</returns>
    Public Function GetUITemplates() As UITemplatesDatasetEntity _
Implements ISystemAdminProxyService.GetUITemplates
        ' An empty templates entity is returned when the call fails and no branch assigns a
        ' result.
        Dim _uiTemplates As New UITemplatesDatasetEntity
        Try
            Using client As New SystemAdminServiceClient(_endPoint)
                Dim _sessionID As New Guid

                If _workitem.Items.Contains("SessionID") Then
                    _sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                _uiTemplates = client.GetUITemplates(_sessionID)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain") 'notify Shell app to notify that a call is being made for login again
                Dim auth As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                auth.Authenticate()
                _uiTemplates = GetUITemplates() 'try to get the entity again once authenticated
            Else
                ReThrowException(ex)
            End If

        Catch ex As FaultException
            ReThrowException(ex)

        Catch ex As Exception
            Dim _result As MsgBoxResult
            _result = ReThrowException(ex)
            If Not _result = Nothing Then
                If _result.Equals(MsgBoxResult.Retry) Then
                    _uiTemplates = GetUITemplates()  'Call same method and hope for the best
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try
        Return _uiTemplates
    End Function

#End Region

#Region "Save UITemplates Entity"
    ''' <summary>
    ''' Saves a UITemplates entity
    ''' </summary>
    ''' <returns>UITemplates Entity</returns>
    Public Function SaveUITemplates(ByVal entity As UITemplatesDatasetEntity) As UITemplatesDatasetEntity _
Implements ISystemAdminProxyService.SaveUITemplates
        ' An empty templates entity is returned when the save fails and no branch assigns a
        ' result, and the entity passed in is not returned in that case.
        Dim _uiTemplates As New UITemplatesDatasetEntity
        Try
            Using client As New SystemAdminServiceClient(_endPoint)
                If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                    Dim sessionID As New Guid
                    'The below code is to make sure all data has the same sessionID as is set in the workitem
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    If Not entity.SessionID.Equals(sessionID) Then entity.SessionID = sessionID
                End If
                _uiTemplates = client.SaveUITemplates(entity)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain") 'notify Shell app to notify that a call is being made for login again
                Dim auth As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                auth.Authenticate()
                Dim _sessionID As New Guid
                If _workitem.Items.Contains("SessionID") Then
                    _sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                entity.SessionID = _sessionID
                _uiTemplates = SaveUITemplates(entity) 'try to save once authenticated
            Else
                ReThrowException(ex)
            End If

        Catch ex As FaultException
            ReThrowException(ex)

        Catch ex As Exception
            Dim _result As MsgBoxResult
            _result = ReThrowException(ex)
            If Not _result = Nothing Then
                If _result.Equals(MsgBoxResult.Retry) Then
                    _uiTemplates = SaveUITemplates(entity) 'Call the same method and hope for the best
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try
        Return _uiTemplates
    End Function

#End Region

#End Region

#Region " UIImages Methods "
#Region "Get UIImages Entity"
    ''' <summary>
    ''' Gets the UIImages Entity
    ''' </summary>
    ''' <returns>UIImages Entity</returns>
    Public Function GetUIImages() As UIImagesDatasetEntity _
Implements ISystemAdminProxyService.GetUIImages
        ' An empty images entity is returned when the call fails and no branch assigns a result.
        Dim _uiImages As New UIImagesDatasetEntity
        Try
            Using client As New SystemAdminServiceClient(_endPoint)
                Dim _sessionID As Guid = Guid.Empty

                If _workitem.Items.Contains("SessionID") Then
                    _sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                _uiImages = client.GetUIImages(_sessionID)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain") 'notify Shell app to notify that a call is being made for login again
                Dim auth As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                auth.Authenticate()
                _uiImages = GetUIImages() 'try to get the entity again once authenticated
            Else
                ReThrowException(ex)
            End If

        Catch ex As FaultException
            ReThrowException(ex)

        Catch ex As Exception
            Dim _result As MsgBoxResult
            _result = ReThrowException(ex)
            If Not _result = Nothing Then
                If _result.Equals(MsgBoxResult.Retry) Then
                    _uiImages = GetUIImages()  'Call same method and hope for the best
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try
        Return _uiImages
    End Function

    ''' <summary>
    ''' Gets the UIImages Entity, optionally without asking for login again
    ''' </summary>
    ''' <returns>UIImages Entity</returns>
    Public Function GetUIImages(ByVal suppressRelogin As Boolean) As UIImagesDatasetEntity _
Implements ISystemAdminProxyService.GetUIImages
        ' This follows the same steps as GetUIImages(), except that the login on a session fault
        ' can be skipped.
        Dim _uiImages As New UIImagesDatasetEntity
        Try
            Using client As New SystemAdminServiceClient(_endPoint)
                Dim _sessionID As Guid = Guid.Empty

                If _workitem.Items.Contains("SessionID") Then
                    _sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                _uiImages = client.GetUIImages(_sessionID)
            End Using

        Catch ex As FaultException(Of TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' With suppressRelogin set, no flag is raised, no login is asked for and the call
                ' is not repeated: the rejected session goes back to the caller as an exception.
                If Not suppressRelogin Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain") 'notify Shell app to notify that a call is being made for login again
                    Dim auth As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    auth.Authenticate()
                    _uiImages = GetUIImages() 'try to get the entity again
                Else
                    ReThrowException(ex)
                End If
            Else
                ReThrowException(ex)
            End If

        Catch ex As FaultException
            ReThrowException(ex)

        Catch ex As Exception
            Dim _result As MsgBoxResult
            _result = ReThrowException(ex)
            If Not _result = Nothing Then
                If _result.Equals(MsgBoxResult.Retry) Then
                    ' The retry passes suppressRelogin on.
                    _uiImages = GetUIImages(suppressRelogin)  'Call same method and hope for the best
                Else
                    CloseApplication()
                End If
            End If
        Finally

        End Try
        Return _uiImages
    End Function

#End Region

#End Region

End Class
End Namespace
