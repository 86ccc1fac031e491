' Stand-in for the Composite UI Application Block (CAB) host framework. It is not the real
' framework: it holds only the members that the module, the example shell and the tests call.

Imports System.Reflection

Namespace Microsoft.Practices.CompositeUI

    ''' <summary>Marks a property or constructor parameter that the container fills.</summary>
    <AttributeUsage(AttributeTargets.Property Or AttributeTargets.Parameter)>
    Public Class ServiceDependencyAttribute
        Inherits Attribute
    End Class

    ''' <summary>A module's start: the shell calls AddServices, then Load.</summary>
    Public Class ModuleInit
        Public Overridable Sub AddServices()
        End Sub

        Public Overridable Sub Load()
        End Sub
    End Class

    ''' <summary>Named items and typed services shared by the shell and its modules.</summary>
    Public Class WorkItem
        Public ReadOnly Property Items As New ItemCollection()
        Public ReadOnly Property Services As ServiceCollection

        Public Sub New()
            Services = New ServiceCollection(Me)
        End Sub

        ''' <summary>This stand-in holds no child work items, so every work item is a root.</summary>
        Public ReadOnly Property RootWorkItem As WorkItem
            Get
                Return Me
            End Get
        End Property
    End Class

    Public Class ItemCollection
        Private ReadOnly _items As New Dictionary(Of String, Object)

        Public Function Contains(ByVal id As String) As Boolean
            Return _items.ContainsKey(id)
        End Function

        Public Function [Get](ByVal id As String) As Object
            Dim item As Object = Nothing
            _items.TryGetValue(id, item)
            Return item
        End Function

        ''' <summary>Stores the item under id, replacing what was there.</summary>
        Public Sub Add(ByVal item As Object, ByVal id As String)
            _items(id) = item
        End Sub
    End Class

    Public Class ServiceCollection
        Private ReadOnly _owner As WorkItem
        Private ReadOnly _services As New Dictionary(Of Type, Object)

        Public Sub New(ByVal owner As WorkItem)
            _owner = owner
        End Sub

        Public Sub Add(Of TService)(ByVal instance As TService)
            _services(GetType(TService)) = instance
        End Sub

        ''' <summary>
        ''' Creates TService, fills its ServiceDependency properties (a WorkItem property gets the
        ''' owning work item, any other the registered service) and registers it as TRegisterAs.
        ''' </summary>
        Public Function AddNew(Of TService As New, TRegisterAs)() As TService
            Dim service As New TService()
            For Each prop As PropertyInfo In GetType(TService).GetProperties()
                If prop.IsDefined(GetType(ServiceDependencyAttribute), True) Then
                    If prop.PropertyType Is GetType(WorkItem) Then
                        prop.SetValue(service, _owner, Nothing)
                    Else
                        prop.SetValue(service, Me.Get(prop.PropertyType, True), Nothing)
                    End If
                End If
            Next
            _services(GetType(TRegisterAs)) = service
            Return service
        End Function

        Public Function [Get](Of TService)() As TService
            Return [Get](Of TService)(False)
        End Function

        Public Function [Get](Of TService)(ByVal ensureExists As Boolean) As TService
            Return CType([Get](GetType(TService), ensureExists), TService)
        End Function

        Private Function [Get](ByVal serviceType As Type, ByVal ensureExists As Boolean) As Object
            Dim service As Object = Nothing
            If Not _services.TryGetValue(serviceType, service) AndAlso ensureExists Then
                Throw New InvalidOperationException("Service " & serviceType.FullName & " is not registered.")
            End If
            Return service
        End Function
    End Class

End Namespace

Namespace Microsoft.Practices.CompositeUI.Services

    ''' <summary>The host's sign-in; a module asks it to sign the user in again.</summary>
    Public Interface IAuthenticationService
        Sub Authenticate()
    End Interface

End Namespace

Namespace Microsoft.Practices.ObjectBuilder

    ''' <summary>Marks the constructor the container uses.</summary>
    <AttributeUsage(AttributeTargets.Constructor)>
    Public Class InjectionConstructorAttribute
        Inherits Attribute
    End Class

End Namespace
