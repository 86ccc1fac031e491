Imports TALMEBEX.SystemAdminProxyService
Imports Xunit

<Collection("Back end")>
Public Class ModuleTests

    <Fact>
    Public Sub LoadingTheModuleRegistersTheProxyWithItsWorkItem()
        Dim loaded As New LoadedModule()

        Assert.IsType(Of SystemAdminProxyService.SystemAdminProxyService)(loaded.Proxy)
        ' The injected work item supplies the session that the back end accepts.
        Assert.True(loaded.Proxy.IsMySessionGood())
        Assert.Equal(0, loaded.SignIns)
    End Sub

End Class
