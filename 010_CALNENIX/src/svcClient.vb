''' <summary>
''' Sends authenticated HTTP requests to a base URL with its trailing slashes trimmed, followed by
''' "/" and an entity or operation name, and registers the credentials for the Basic scheme against
''' the base URL. The content type follows SourceFormatting, which parses the shared format text
''' case-insensitively and falls back to XML when it is empty or unparseable. DoGet loads the body
''' into an XDocument only on status 200 and otherwise returns Nothing. DoPost sends non-empty
''' content as UTF-8 and returns the body text. DoPost also sets the process-wide TLS protocol list,
''' which affects later DoGet calls.
''' </summary>
Public Class svcClient
    Enum SourceFormatEnum
        XML
        JSON
    End Enum

    Private Shared SourceFormatValue As String = "XML"
    Public Shared ReadOnly Property SourceFormatting As SourceFormatEnum
        Get
            Dim Result As SourceFormatEnum
            Try
                If String.IsNullOrEmpty(SourceFormatValue) Then
                    SourceFormatValue = "XML"
                End If
                Result = DirectCast([Enum].Parse(GetType(SourceFormatEnum), SourceFormatValue, True), SourceFormatEnum)
            Catch ex As Exception
                Result = SourceFormatEnum.XML
            End Try
            Return Result
        End Get
    End Property

    Public Shared ReadOnly Property ContentType As String
        Get
            If SourceFormatting = SourceFormatEnum.JSON Then
                Return "application/json;charset=utf-8"
            Else
                Return "application/xml;charset=utf-8"
            End If
        End Get
    End Property

    Public Shared Function DoGet(ByVal ServiceURL As String, ByVal UserID As String, ByVal UserData As String, ByVal Entity As String) As XDocument
        Dim Result As XDocument
        Dim credCache As System.Net.CredentialCache
        Dim thenetcredential As System.Net.NetworkCredential
        Dim myUri As System.Uri
        Dim myWebRequest As System.Net.HttpWebRequest
        Dim httpResponse As System.Net.HttpWebResponse
        Result = Nothing
        myWebRequest = System.Net.HttpWebRequest.Create(ServiceURL.TrimEnd("/"c) & "/" & Entity)
        thenetcredential = New System.Net.NetworkCredential(UserID, UserData)
        credCache = New System.Net.CredentialCache
        myUri = New System.Uri(ServiceURL)
        credCache.Add(myUri, "Basic", thenetcredential)
        'CREDENTIAL OPTIONS
        myWebRequest.Credentials = credCache

        myWebRequest.Method = "GET"
        myWebRequest.ContentType = ContentType
        myWebRequest.Timeout = 15 * 60 * 1000 ' 15 minutes
        Try
            httpResponse = myWebRequest.GetResponse
            If httpResponse.StatusCode = Net.HttpStatusCode.OK Then
                Dim Encoding As System.Text.Encoding = If(String.IsNullOrEmpty(httpResponse.CharacterSet), System.Text.Encoding.UTF8, System.Text.Encoding.GetEncoding(httpResponse.CharacterSet))
                Using SR As IO.StreamReader = New IO.StreamReader(httpResponse.GetResponseStream(), Encoding)
                    Result = XDocument.Load(SR)
                End Using
            End If
            httpResponse.Close()
            Return Result
        Catch webex As System.Net.WebException
            Throw webex
        End Try
    End Function

    Public Shared Function DoPost(ByVal ServiceURL As String, ByVal UserID As String, ByVal UserData As String, ByVal ServiceOperation As String, ByVal Content As String) As String
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls11 Or System.Net.SecurityProtocolType.Tls Or System.Net.SecurityProtocolType.Tls12
        Dim Result As String
        Dim credCache As System.Net.CredentialCache
        Dim thenetcredential As System.Net.NetworkCredential
        Dim myUri As System.Uri
        Dim myWebRequest As System.Net.HttpWebRequest
        Dim httpResponse As System.Net.HttpWebResponse
        myWebRequest = System.Net.HttpWebRequest.Create(ServiceURL.TrimEnd("/"c) & "/" & ServiceOperation)

        thenetcredential = New System.Net.NetworkCredential(UserID, UserData)
        credCache = New System.Net.CredentialCache
        myUri = New System.Uri(ServiceURL)
        credCache.Add(myUri, "Basic", thenetcredential)
        'CREDENTIAL OPTIONS
        myWebRequest.Credentials = credCache

        myWebRequest.Method = "POST"
        myWebRequest.ContentType = ContentType
        myWebRequest.Timeout = 15 * 60 * 1000 ' 15 minutes
        If Not String.IsNullOrEmpty(Content) Then
            Dim ByteContentToPost() As Byte = System.Text.Encoding.UTF8.GetBytes(Content)
            myWebRequest.ContentLength = ByteContentToPost.Length
            Dim PostStream As System.IO.Stream = myWebRequest.GetRequestStream()
            PostStream.Write(ByteContentToPost, 0, ByteContentToPost.Length)
            PostStream.Close()
        End If
        Try
            httpResponse = myWebRequest.GetResponse
            Dim Encoding As System.Text.Encoding = If(String.IsNullOrEmpty(httpResponse.CharacterSet), System.Text.Encoding.UTF8, System.Text.Encoding.GetEncoding(httpResponse.CharacterSet))
            Using SR As IO.StreamReader = New IO.StreamReader(httpResponse.GetResponseStream(), Encoding)
                Result = SR.ReadToEnd()
            End Using
            Return Result
        Catch webex As System.Net.WebException
            Throw webex
        End Try
    End Function
End Class
