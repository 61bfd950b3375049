''' <summary>
''' The short client example. Without flags it sets the client up from its App.config (remoting channel, remote
''' delivery, seat, authentication proxy), logs in as the configured user and pings the server.
''' Flags open the library dialogs instead (run under xvfb-run where no display is):
'''   --customer-rule        after the ping, loads customer 000000000001 through App and sets an invalid AMA number
'''   --ping-dialog [host]   CALNENIX.Network.Diagnostics.PingServerDialog (default host 127.0.0.1)
'''   --encryption-dialog    CALNENIX.Encryption.SimpleEncryptionSetupDialog (reads/saves Encryption.dat beside the exe)
''' </summary>
Module Program

    Function Main(ByVal args As String()) As Integer
        If args.Length > 0 AndAlso args(0) = "--ping-dialog" Then
            Dim host As String = If(args.Length > 1, args(1), "127.0.0.1")
            Using dialog As New CALNENIX.Network.Diagnostics.PingServerDialog(host)
                dialog.ShowDialog()
            End Using
            Return 0
        End If
        If args.Length > 0 AndAlso args(0) = "--encryption-dialog" Then
            Using dialog As New CALNENIX.Encryption.SimpleEncryptionSetupDialog()
                dialog.ShowDialog()
            End Using
            Return 0
        End If
        Dim customerRule As Boolean = args.Length > 0 AndAlso args(0) = "--customer-rule"
        If args.Length > 0 AndAlso Not customerRule Then
            Console.WriteLine("usage: ClientExample.exe [--customer-rule | --ping-dialog [host] | --encryption-dialog]")
            Return 1
        End If

        CALNENIX.ExecutionEnvironment.Security.SecureAssemblyLoadingUtility.SecureAssemblyLoadingStrategy = New CALNENIX.ExecutionEnvironment.Security.DummyAssemblyLoadingStrategy()
        CALNENIX.ExecutionEnvironment.SetUpEnvironmentUtility.SetUp()
        ' The first message through the authentication proxy logs the seat in.
        Dim reply = CType(CALNENIX.Messaging.Delivery.GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(New CALNENIX.Server.ResourceStorage.Ping.PingRequestResponse()), CALNENIX.Server.ResourceStorage.Ping.PingRequestResponse)
        Dim token = CType(reply.NetworkAccessToken, CALNENIX.Security.Network.NetworkAccessToken)
        Console.WriteLine("Ping answered for {0}, signed by the server: {1}", token.SeatInformation.Login, token.ServerSideSign IsNot Nothing)

        If customerRule Then
            ' A customer rule of the BraleLix customisation, on a customer read through the server.
            Dim customers = DirectCast(CALNENIX.API.Core.CollectionRegistry.CreateCollection(CALNENIX.Enumerations.NamespaceEnum.CustomerInfo, "Customers", App.Context), CALNENIX.API.CustomerInfo.ICustomers)
            customers.Fill("000000000001", 0)
            Dim customer = DirectCast(customers(0), CALNENIX.API.BraleLix.CustomerInfo.Customer)
            Console.WriteLine("Customer {0}: setting AMA number 12-AB", customer.LabelName)
            customer.UserDefinedAmaNumber = "12-AB"
            For Each issue As CALNENIX.API.Core.Validation.IssueBase In customer.ValidationIssues
                Console.WriteLine("Issue: " & issue.Message)
            Next
        End If
        Return 0
    End Function

End Module
