' Tests CALNENIX.Versioning in two parts. FileVersions and ProductVersion are built over a
' throwaway folder tree, saved into it and read back. RSSFeeder fetches two feeds from an
' HttpListener on the loopback address, and a background thread answers exactly the requests the
' feeder makes.
Imports System.Net
Imports CALNENIX.Versioning

<TestFixture()> Public Class VersioningAndFeedTests

    <Test()> Public Sub ManifestListsTheTreeWithoutFormsAndSummarisesIt()
        Dim root As String = Path.Combine(Path.GetTempPath(), "calnenix-version-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(root, "Bin"))
        Directory.CreateDirectory(Path.Combine(root, "Config", "Forms"))
        ' The file contents only set sizes: Client.exe is 5 bytes and Lib.dll is 7.
        File.WriteAllText(Path.Combine(root, "Client.exe"), "12345")
        File.WriteAllText(Path.Combine(root, "Bin", "Lib.dll"), "1234567")
        File.WriteAllText(Path.Combine(root, "Config", "Forms", "Orders.dll"), "on demand")
        Try
            Dim versions As New FileVersions(root)
            ' The 2 counts Client.exe and Bin\Lib.dll. The file under Config\Forms is not in the
            ' manifest.
            Assert.AreEqual(2, versions.Count)
            ' The root folder is addressed as ".", and the lowercase name still finds Client.exe.
            Assert.IsNotNull(versions(".", "client.exe"))
            Assert.IsNotNull(versions("Bin", "Lib.dll"))
            versions.Save(root)
            Dim product As New ProductVersion()
            product.Update(root)
            ' 12 is 5 + 7, the two listed files. The Forms file adds nothing.
            Assert.AreEqual(12, product.MandatoryDownloadSizeInBytes)
            Assert.AreEqual(2, product.MandatoryFileCount)
            product.Save(root)
            Dim again As New ProductVersion()
            again.Read(root)
            Assert.AreEqual(12, again.MandatoryDownloadSizeInBytes)
            ' A new FileVersions over the same root still counts 2, even after both Save calls
            ' wrote into it.
            Assert.AreEqual(2, New FileVersions(root).Count)
        Finally
            Directory.Delete(root, True)
        End Try
    End Sub

    <Test()> Public Sub FeedServedLocallyIsRead()
        ' Random.Next excludes its upper bound, so the port lies in 20000–39999.
        Dim port As Integer = New Random().Next(20000, 40000)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim server As New Threading.Thread(Sub()
                                               ' The loop serves exactly two requests. /news gets
                                               ' an RSS body and any other path gets "not xml".
                                               For i As Integer = 1 To 2
                                                   Dim context = listener.GetContext()
                                                   Dim body As Byte() = System.Text.Encoding.UTF8.GetBytes(If(context.Request.Url.AbsolutePath = "/news",
                                                       "<rss><channel><item><title>First</title><link>http://127.0.0.1/1</link><author>ed</author></item><item><title> </title></item><item><title>Second</title></item><item><title>Third</title></item></channel></rss>",
                                                       "not xml"))
                                                   context.Response.OutputStream.Write(body, 0, body.Length)
                                                   context.Response.Close()
                                               Next
                                           End Sub)
        server.Start()
        Try
            Dim feeder As New RSSFeeder(New List(Of RSSFeedRequest) From {
                New RSSFeedRequest("broken", "http://127.0.0.1:" & port & "/broken"),
                New RSSFeedRequest("news", "http://127.0.0.1:" & port & "/news", 2)})
            feeder.Process()
            ' The broken feed adds no responses. From /news, the item with a blank title is not
            ' returned and Third is left out, which fits the limit of 2.
            Assert.AreEqual(2, feeder.RSSFeedResponses.Count)
            Assert.AreEqual("First", feeder.RSSFeedResponses(0).Title)
            Assert.AreEqual("ed", feeder.RSSFeedResponses(0).Author)
            Assert.AreEqual("Second", feeder.RSSFeedResponses(1).Title)
            ' Join returns True only after the thread has answered both requests, so each feed was
            ' requested once within 5 seconds.
            Assert.IsTrue(server.Join(5000))
        Finally
            listener.Close()
        End Try
    End Sub

End Class
