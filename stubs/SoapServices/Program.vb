' Stand-in for the SSO, IMS and PADSS audit-logging SOAP web services: the console host.
' Usage: mono SoapServices.exe [--port 8089] --vendor user:password [--role RoleId=Description]... [--grant "MCID|SCID=RoleId"]...
' Listens on 127.0.0.1 until the process is stopped.
Module Program

    Sub Main(ByVal args As String())
        Dim server As SoapServer = SoapServer.Start(args)
        Console.WriteLine("SoapServices listening on " & server.BaseUrl)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
