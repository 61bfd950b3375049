' Sends message objects through BinaryFormatter and checks that each copy comes back as the same
' type. Also checks the sender and recipient rule of SendEmailRequest. RoundTrip is shared with
' InstallationDataSetTests.
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>Every serializable message of 010 crosses the remoting boundary through BinaryFormatter.</summary>
<TestFixture()> Public Class MessageTests

    <Test()> Public Sub EverySerializableMessageRoundTrips()
        Dim failures As New List(Of String)
        Dim count As Integer = 0
        For Each t As Type In GetType(CALNENIX.Exceptions.BaseException).Assembly.GetTypes()
            ' Only concrete, non-generic, serializable classes implementing IMessage are tried.
            ' They are taken from the assembly that defines BaseException.
            If Not t.IsSerializable OrElse t.IsAbstract OrElse t.IsGenericTypeDefinition OrElse t.IsEnum OrElse t.IsInterface Then Continue For
            If Not GetType(CALNENIX.Messaging.IMessage).IsAssignableFrom(t) Then Continue For
            count += 1
            Try
                ' Without a parameterless constructor the object stays uninitialized, so its
                ' fields hold defaults and no constructor code runs.
                Dim original As Object = FormatterServices.GetUninitializedObject(t)
                If t.GetConstructor(Type.EmptyTypes) IsNot Nothing Then original = Activator.CreateInstance(t)
                Dim copy As Object = RoundTrip(original)
                If copy.GetType() IsNot t Then failures.Add(t.FullName)
            Catch ex As Exception
                failures.Add(t.FullName & ": " & ex.GetBaseException().Message)
            End Try
        Next
        ' Requiring more than 100 types makes the test fail if the filter stops matching the
        ' messages.
        Assert.Greater(count, 100)
        Assert.IsEmpty(failures, String.Join(Environment.NewLine, failures))
    End Sub

    <Test()> Public Sub SendEmailRequestNeedsSenderAndRecipient()
        Dim request As New CALNENIX.Server.BusinessMessages.EmailAndFax.SendEmailRequest()
        Assert.IsFalse(request.Validate())
        ' A reply-to address with no recipient still fails. Adding one Bcc recipient is enough for
        ' Validate, and the rule still holds after a round trip.
        request.ReplyTo.Address = "office@example.org"
        Assert.IsFalse(request.Validate())
        request.Bcc.Add(New CALNENIX.Server.BusinessMessages.EmailAndFax.EmailAddress With {.Address = "member@example.org"})
        Assert.IsTrue(request.Validate())
        Assert.IsTrue(CType(RoundTrip(request), CALNENIX.Server.BusinessMessages.EmailAndFax.SendEmailRequest).Validate())
    End Sub

    Friend Shared Function RoundTrip(ByVal value As Object) As Object
        Dim formatter As New BinaryFormatter()
        Using stream As New MemoryStream()
            formatter.Serialize(stream, value)
            ' The stream is rewound because Deserialize reads from the current position.
            stream.Position = 0
            Return formatter.Deserialize(stream)
        End Using
    End Function

End Class
