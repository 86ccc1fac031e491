' The host's part for the module, as a CAB shell does it: a root work item, a sign-in, the module
' loaded through its ModuleInitializer; then one operation of ISystemAdminProxyService, named on
' the command line, is called and its result printed.

Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Text
Imports System.Xml
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports TALMEBEX
Imports TALMEBEX.SystemAdminProxyService

Module Program

    ''' <summary>Stand-in for the shell's sign-in: every sign-in gets a new session.</summary>
    Private Class SignIn
        Implements IAuthenticationService

        Private ReadOnly _root As WorkItem

        Public Sub New(ByVal root As WorkItem)
            _root = root
        End Sub

        Public Sub Authenticate() Implements IAuthenticationService.Authenticate
            _root.Items.Add(Guid.NewGuid(), "SessionID")
        End Sub
    End Class

    Function Main(ByVal args As String()) As Integer
        If args.Length = 0 Then
            Console.Error.WriteLine("usage: Shell.exe OPERATION [ARG...]")
            Return 2
        End If

        Dim root As New WorkItem()
        root.Items.Add(Boolean.Parse(ConfigurationManager.AppSettings("Connected")), "Connected")
        Dim signIn As New SignIn(root)
        root.Services.Add(Of IAuthenticationService)(signIn)
        signIn.Authenticate()

        Dim initializer As New ModuleInitializer(root)
        initializer.AddServices()
        initializer.Load()
        Dim proxy = root.Services.Get(Of ISystemAdminProxyService)()

        Dim operation = GetType(ISystemAdminProxyService).GetMethods().FirstOrDefault(Function(m) m.Name.Equals(args(0), StringComparison.OrdinalIgnoreCase) AndAlso m.GetParameters().Length = args.Length - 1)
        If operation Is Nothing Then
            Console.Error.WriteLine("No operation {0} takes {1} argument(s).", args(0), args.Length - 1)
            Return 2
        End If

        Try
            Dim arguments = operation.GetParameters().Select(Function(p, i) ConvertArgument(args(i + 1), p.ParameterType)).ToArray()
            Print(operation.Invoke(proxy, arguments), operation.ReturnType)
            Return 0
        Catch ex As TargetInvocationException
            Console.Error.WriteLine(ex.InnerException.Message)
            If ex.InnerException.Data.Contains("ErrorID") Then Console.Error.WriteLine("ErrorID: " & ex.InnerException.Data("ErrorID").ToString())
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Guid, numbers, Boolean, Date as text; "" for Nothing; a List(Of String) comma-separated; an
    ''' entity or message as the path of an XML file in DataContractSerializer form.
    ''' </summary>
    Private Function ConvertArgument(ByVal text As String, ByVal type As Type) As Object
        If type Is GetType(List(Of String)) Then Return text.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries).ToList()
        If text = "" Then Return Nothing
        Dim target = If(Nullable.GetUnderlyingType(type), type)
        If target Is GetType(Guid) Then Return New Guid(text)
        If target.IsDefined(GetType(DataContractAttribute), False) Then
            Using stream = File.OpenRead(text)
                Return New DataContractSerializer(target).ReadObject(stream)
            End Using
        End If
        Return Convert.ChangeType(text, target, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>An entity as indented XML, bytes as UTF-8 text, any other value as text.</summary>
    Private Sub Print(ByVal result As Object, ByVal type As Type)
        If result Is Nothing Then Return
        If type.IsDefined(GetType(DataContractAttribute), False) Then
            Using writer = XmlWriter.Create(Console.Out, New XmlWriterSettings With {.Indent = True, .OmitXmlDeclaration = True})
                Dim serializer As New DataContractSerializer(type)
                serializer.WriteObject(writer, result)
            End Using
            Console.WriteLine()
        ElseIf TypeOf result Is Byte() Then
            Console.WriteLine(Encoding.UTF8.GetString(DirectCast(result, Byte())))
        Else
            Console.WriteLine(result)
        End If
    End Sub

End Module
