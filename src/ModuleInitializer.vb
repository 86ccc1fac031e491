' Registers the system administration proxy service with the root WorkItem and exposes shared
' constant classes under a module-level Constants namespace. The constructor receives the root
' WorkItem by injection and keeps it. AddServices then uses that reference to register the service
' before handing control to the base class.
Imports TALMEBEX
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports System.Windows.Forms
Imports Microsoft.Practices.ObjectBuilder
Imports TALMEBEX.SystemAdminProxyService

Public Class ModuleInitializer
    Inherits ModuleInit

    ''' <summary>
    ''' ObjectBuilder picks this constructor and fills rootWorkItem from its WorkItem service, so
    ''' _rootWorkItem is set before AddServices can run.
    ''' </summary>
    <InjectionConstructor()> _
    Public Sub New(<ServiceDependencyAttribute()> ByVal rootWorkItem As WorkItem)
        MyBase.New()
        Me._rootWorkItem = rootWorkItem
    End Sub

    Private _rootWorkItem As WorkItem 'the reference to the root workitem, by inversion of control the rootWorkItem is passed automatically to this class after instatiation

    Public Overrides Sub Load()
        MyBase.Load()
    End Sub

    Public Overrides Sub AddServices()
        ' AddNew creates the proxy and registers it under the interface type, so consumers ask for
        ' ISystemAdminProxyService rather than the concrete class.
        Me._rootWorkItem.Services.AddNew(Of SystemAdminProxyService.SystemAdminProxyService, ISystemAdminProxyService)()
        MyBase.AddServices()
    End Sub

End Class

Namespace Global.Constants
    ''' <summary>
    ''' Each class derives from the shared infrastructure constants without adding members, so code
    ''' here can write Constants.EventTopicNames and reach the inherited values.
    ''' </summary>
    Public Class EventTopicNames
        Inherits TALMEBEX.Infrastructure.Interface.Constants.EventTopicNames
    End Class
    Public Class UIExtensionSiteNames
        Inherits TALMEBEX.Infrastructure.Interface.Constants.UIExtensionSiteNames
    End Class
    Public Class WorkspaceNames
        Inherits TALMEBEX.Infrastructure.Interface.Constants.WorkspaceNames
    End Class
    Public Class CommandNames
        Inherits TALMEBEX.Infrastructure.Interface.Constants.CommandNames
    End Class
End Namespace
