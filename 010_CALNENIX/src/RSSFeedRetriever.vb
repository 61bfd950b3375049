' Downloads RSS feeds over HTTP and turns each item into an RSSFeedResponse holding its title,
' link and author. A caller builds a list of RSSFeedRequest, passes it to RSSFeeder, calls
' Process, then reads RSSFeedResponses. Requests are fetched one after another. A feed that fails
' to download or parse is skipped silently, and the loop moves on to the next request. Items with
' blank titles are skipped, and a positive MaxFeeds caps how many items each feed contributes.
Imports System.Net
Imports System.IO
Imports System.Xml

Public Class RSSFeeder

  ''' <summary>
  ''' Process appends here and nothing clears the list, so calling Process again adds to the results
  ''' already held.
  ''' </summary>
  Dim _RSSFeedResponses As New List(Of RSSFeedResponse)
  Dim _RSSFeedRequests As List(Of RSSFeedRequest)

    Public Sub New(ByVal Requests As List(Of RSSFeedRequest))
        ' The caller's list is stored by reference, so additions the caller makes before Process
        ' runs are included.
        _RSSFeedRequests = Requests
    End Sub

  Public ReadOnly Property RSSFeedResponses As List(Of RSSFeedResponse)
    Get
      Return _RSSFeedResponses
    End Get
  End Property

  Public Sub Process()
    ' These are declared outside the loop so the Finally block can reach whatever the current
    ' request opened.
    Dim _StreamReader As StreamReader = Nothing
    Dim _HttpWebResponse As HttpWebResponse = Nothing
    Dim _RSSFeedResponse As RSSFeedResponse = Nothing

        For Each _Request As RSSFeedRequest In _RSSFeedRequests
            Try
                ' This counts only the items added for the current request and restarts at zero
                ' for each feed.
                Dim _RSSCount As Integer = 0

                Dim _HttpWebRequest As HttpWebRequest = DirectCast(WebRequest.Create(_Request.URL), HttpWebRequest)
                _HttpWebRequest.UserAgent = "Windows-RSS-Platform/1.0 (MSIE 7.0; Windows NT 5.1)"

                _HttpWebResponse = DirectCast(_HttpWebRequest.GetResponse(), HttpWebResponse)
                ' The body is always decoded as UTF-8, whatever charset the server declares.
                _StreamReader = New StreamReader(_HttpWebResponse.GetResponseStream(), System.Text.Encoding.UTF8)

                Dim _XmlDocument As New XmlDocument
                ' With no resolver, external DTDs and entities referenced by the feed are not
                ' fetched.
                _XmlDocument.XmlResolver = Nothing
                _XmlDocument.LoadXml(_StreamReader.ReadToEnd)

                ' Only RSS-style item titles under rss/channel match. A document with another root
                ' element yields no items, but it is not an error.
                For Each _XmlItem As XmlElement In _XmlDocument.SelectNodes("/rss/channel/item/title")
                    If _XmlItem.InnerText.Trim.Length > 0 Then
                        Try
                            Dim _Link As String = ""
                            Dim _Author As String = ""
                            Dim _XmlNode As XmlNode
                            ' Link and author are read from the title's parent item. A missing
                            ' element leaves an empty string.
                            _XmlNode = _XmlItem.ParentNode.SelectSingleNode("link")
                            If _XmlNode IsNot Nothing Then
                                _Link = _XmlItem.ParentNode.SelectSingleNode("link").InnerText
                            End If

                            _XmlNode = _XmlItem.ParentNode.SelectSingleNode("author")
                            If _XmlNode IsNot Nothing Then
                                _Author = _XmlItem.ParentNode.SelectSingleNode("author").InnerText
                            End If
                            ' Any exception while building one item drops that item only and
                            ' leaves the count unchanged.
                            _RSSFeedResponse = New RSSFeedResponse(_Request.Source, _Request.Image, _XmlItem.InnerText, _Link, _Author)
                            _RSSFeedResponses.Add(_RSSFeedResponse)
                            _RSSCount += 1
                        Catch ex As Exception

                        End Try
                    End If
                    ' MaxFeeds of zero or less means no limit. For example, with MaxFeeds 3 and
                    ' titles "A", "", "B", "C", "D", the feeder adds A, B and C and stops after C.
                    If _Request.MaxFeeds > 0 Then
                        If _RSSCount = _Request.MaxFeeds Then
                            Exit For
                        End If
                    End If
                Next


            Catch ex As WebException
                ' For HTTP error statuses the exception carries a response, which is closed here
                ' to release the connection.
                If ex.Response IsNot Nothing Then
                    ex.Response.Close()
                End If
                Continue For
            Catch ex As Exception
                ' Other failures, such as a bad URL or malformed XML, skip this feed without
                ' reporting anything.
                Continue For
            Finally
                ' The Finally block also runs when Continue For leaves a Catch block.
                If _StreamReader IsNot Nothing Then
                    _StreamReader.Close()
                End If

                If _HttpWebResponse IsNot Nothing Then
                    _HttpWebResponse.Close()
                End If

            End Try

        Next

    End Sub

End Class

Public Class RSSFeedRequest
    Public Sub New(ByVal Source As String, ByVal URL As String)
        Me.Source = Source
        Me.URL = URL
        ' This overload caps the feed at 5 items by default and leaves Image as Nothing.
        Me.MaxFeeds = 5
    End Sub

    Public Sub New(ByVal Source As String, ByVal URL As String, ByVal MaxFeeds As Integer)
        Me.Source = Source
        Me.URL = URL
        Me.MaxFeeds = MaxFeeds
    End Sub

    Public Sub New(ByVal Source As String, ByVal URL As String, ByVal MaxFeeds As Integer, ByVal Image As String)
        Me.Source = Source
        Me.URL = URL
        Me.MaxFeeds = MaxFeeds
        Me.Image = Image
    End Sub

    Public Property Source As String
    Public Property URL As String
    Public Property Image As String
    Public Property MaxFeeds As Integer
End Class

''' <summary>
''' Each instance is read-only after construction, because its fields are set only by the
''' constructors.
''' </summary>
Public Class RSSFeedResponse
    Dim _Author As String
    Dim _Title As String
    Dim _Source As String
    Dim _Link As String
    Dim _PublishedDate As Date
    Dim _Image As String

    Public Sub New(ByVal Source As String, Image As String, ByVal Title As String)
        _Image = Image
        _Source = Source
        _Title = Title
    End Sub

    Public Sub New(ByVal Source As String, Image As String, ByVal Title As String, ByVal Link As String)
        _Image = Image
        _Source = Source
        _Title = Title
        _Link = Link
    End Sub

    Public Sub New(ByVal Source As String, Image As String, ByVal Title As String, ByVal Link As String, ByVal Author As String)
        _Image = Image
        _Source = Source
        _Title = Title
        _Link = Link
        _Author = Author
    End Sub

    Public Sub New(ByVal Source As String, Image As String, ByVal Title As String, ByVal Link As String, ByVal Author As String, ByVal PublishedDate As Date)
        _Image = Image
        _Source = Source
        _Title = Title
        _Link = Link
        _Author = Author
        ' RSSFeeder uses the five-argument constructor, so its responses keep the default Date
        ' value here.
        _PublishedDate = PublishedDate
    End Sub

    Public ReadOnly Property Source As String
        Get
            Return _Source
        End Get
    End Property
    Public ReadOnly Property Title As String
        Get
            Return _Title
        End Get
    End Property
    Public ReadOnly Property PublishedDate As Date
        Get
            Return _PublishedDate
        End Get
    End Property
    Public ReadOnly Property Author As String
        Get
            Return _Author
        End Get
    End Property
    Public ReadOnly Property Link As String
        Get
            Return _Link
        End Get
    End Property

    Public ReadOnly Property Image As String
        Get
            Return _Image
        End Get
    End Property
End Class
