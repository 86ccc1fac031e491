Imports System.ServiceModel
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports TALMEBEX.SystemAdminProxyService
Imports Xunit

' Collections run one after another, so the "No back end" tests run while the stand-in is down.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The back-end stand-in, hosted once in the test process for every test.</summary>
Public Class BackEndFixture
    Implements IDisposable

    Private ReadOnly _host As ServiceHost = SystemAdminService.SystemAdminService.CreateHost()

    Public Sub New()
        _host.Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _host.Close()
    End Sub
End Class

<CollectionDefinition("Back end")>
Public Class BackEndCollection
    Implements ICollectionFixture(Of BackEndFixture)
End Class

''' <summary>
''' The module loaded as a shell loads it, with a sign-in that gives a new session each time and
''' refuses after a few sign-ins, so a call that signs in again without end fails instead.
''' </summary>
Public Class LoadedModule
    Implements IAuthenticationService

    Public ReadOnly Root As New WorkItem()
    Public ReadOnly Proxy As ISystemAdminProxyService
    Public SignIns As Integer

    Public Sub New(Optional ByVal connected As Boolean = True, Optional ByVal signedIn As Boolean = True)
        Root.Items.Add(connected, "Connected")
        Root.Services.Add(Of IAuthenticationService)(Me)
        If signedIn Then Root.Items.Add(Guid.NewGuid(), "SessionID")
        Dim initializer As New ModuleInitializer(Root)
        initializer.AddServices()
        initializer.Load()
        Proxy = Root.Services.Get(Of ISystemAdminProxyService)()
    End Sub

    Public ReadOnly Property SessionID As Guid
        Get
            Return CType(Root.Items.Get("SessionID"), Guid)
        End Get
    End Property

    Public Sub Authenticate() Implements IAuthenticationService.Authenticate
        SignIns += 1
        If SignIns > 3 Then Throw New InvalidOperationException("Signed in again " & SignIns & " times in one call.")
        Root.Items.Add(Guid.NewGuid(), "SessionID")
    End Sub
End Class
