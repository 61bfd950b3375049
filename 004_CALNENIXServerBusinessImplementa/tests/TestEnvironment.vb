Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Delivery

''' <summary>
''' 001's test server (linked TestEnvironment.vb, TestUsers.vb) with the business setup strategies as the server's
''' App.config lists them, and upload roots in the installation's server config. Requests go from the client side as
''' the logged-in seat, over TCP, through the server's authentication proxy.
''' </summary>
Partial Public Class TestEnvironment

  Private Shared Sub AddServices(ByRef strategies As String, ByRef serverConfig As String)
    strategies &= Strategy("CALNENIX.Common.dll", "CALNENIX.DataAccess.ResultSetFactorySetupStrategy")
    For Each name In New String() {"DataManager.QueryExecution.MilerelConnectionBuilderSetupStrategy", "DataAccess.DataAccessServicesSetupStrategy",
        "BroadcastingServices.BroadcastingServicesSetupStrategy", "EmailAndFax.EmailAndFaxServicesSetupStrategy",
        "FileUploadDownload.FileUploadDownloadServicesSetupStrategy", "OnDemandDownloadServices.OnDemandScreenDeliverySetupStrategy",
        "OnDemandDownloadServices.ListOfFormsSetupStrategy", "PublishingServices.PublishingServicesSetupStrategy",
        "SecurityManagement.PasswordManipulationServicesStartupStrategy"}
      strategies &= Strategy("CALNENIX.Server.BusinessImplementation.dll", "CALNENIX.Server.BusinessImplementation." & name)
    Next
    serverConfig = "<UploadRoots><UploadRoot Name='Images' Path='" & Path.Combine(WorkFolder, "uploads", "##DBNAME##", "img") & "'/>" &
      "<UploadRoot Name='Documents' Path='" & Path.Combine(WorkFolder, "uploads", "##DBNAME##", "doc") & "'/></UploadRoots>"
  End Sub

  ''' <summary>Sends a request through the client's message processor (or the given client's).</summary>
  Public Shared Function Send(ByVal request As IMessage, Optional ByVal client As IMessageProcessor = Nothing) As IMessage
    Return If(client, GlobalMessageDeliveryStrategyContainer.MessageProcessor).ProcessSync(request)
  End Function
End Class
