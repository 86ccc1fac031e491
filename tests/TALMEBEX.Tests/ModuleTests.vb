Imports Microsoft.Practices.CompositeUI
Imports TALMEBEX.SystemAdminProxyService
Imports Xunit

Public Class ModuleTests

    <Fact>
    Public Sub LoadingTheModuleRegistersTheProxyWithItsWorkItem()
        Dim root As New WorkItem()
        root.Items.Add(True, "Connected")

        Dim initializer As New ModuleInitializer(root)
        initializer.AddServices()
        initializer.Load()

        Dim proxy = root.Services.Get(Of ISystemAdminProxyService)()
        Assert.IsType(Of SystemAdminProxyService.SystemAdminProxyService)(proxy)
        ' The work item was injected: without it the first call would fail on a null work item.
        Dim workItemField = GetType(SystemAdminProxyService.SystemAdminProxyService).GetField("_workitem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.Same(root, workItemField.GetValue(proxy))
    End Sub

End Class
