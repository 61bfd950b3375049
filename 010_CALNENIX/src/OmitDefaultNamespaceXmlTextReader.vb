''' <summary>
''' An XmlTextReader that reports an empty namespace URI for every node, and that steps past an
''' attribute named xmlns whenever it is reached through MoveToNextAttribute, so documents read as
''' namespace-free.
''' </summary>
Public Class OmitDefaultNamespaceXmlTextReader
    Inherits System.Xml.XmlTextReader

    Public Sub New(stream As System.IO.Stream)
        MyBase.New(stream)
    End Sub

    Public Overrides ReadOnly Property NamespaceURI() As String
        Get
            Return String.Empty
        End Get
    End Property

    Public Overrides Function MoveToNextAttribute() As Boolean
        Dim result = MyBase.MoveToNextAttribute()
        If result AndAlso Name = "xmlns" Then
            ' Skip the default namespace declaration attribute.
            result = MyBase.MoveToNextAttribute()
        End If
        Return result
    End Function
End Class
