' Starts the stand-in for the system-administration back end and keeps it running until the
' process is stopped (Ctrl+C or kill).
Module Program

    Sub Main()
        Dim host = SystemAdminService.CreateHost()
        host.Open()
        For Each endpoint In host.Description.Endpoints
            Console.WriteLine("SystemAdminService stand-in listening on " & endpoint.Address.Uri.ToString())
        Next
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
