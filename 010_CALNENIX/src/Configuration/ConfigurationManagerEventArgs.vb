' Carries the details of one configuration-manager event: its kind, the named object involved, and
' optionally the source, loader, reader, result XML and exception. It can render these details as
' XML. The constructor sets every field once and the properties only read them, so an instance
' does not change after creation. ToXml builds a fresh document on each call, and ToXmlString
' returns that document's outer markup.
Imports CALNENIX.Enumerations.Configuration
Imports System.Xml

Namespace Configuration
    <Serializable()> _
    Public Class ConfigurationManagerEventArgs

        Private _EventType As ConfigurationEventType

        Private _ObjectName As String
        Private _ObjectType As ConfigurationObjectType

        Private _Source As Source
        Private _Loader As Loader
        Private _Reader As ReaderBase

        Private _Results As XmlElement
        Private _Exception As Exception

        ''' <summary>
        ''' Only the first three arguments are required. The others default to Nothing, and ToXml
        ''' then leaves them out.
        ''' </summary>
        Public Sub New(ByVal EventType As ConfigurationEventType, ByVal ObjectName As String, ByVal ObjectType As String, Optional ByVal Source As Source = Nothing, Optional ByVal Loader As Loader = Nothing, Optional ByVal Reader As ReaderBase = Nothing, Optional ByVal Results As XmlElement = Nothing, Optional ByVal Exception As Exception = Nothing)
            _EventType = EventType

            _ObjectName = ObjectName
            _ObjectType = ObjectType

            _Source = Source
            _Loader = Loader
            _Reader = Reader

            _Results = Results
            _Exception = Exception
        End Sub

        Public ReadOnly Property EventType() As ConfigurationEventType
            Get
                Return _EventType
            End Get
        End Property

        Public ReadOnly Property ObjectName() As String
            Get
                Return _ObjectName
            End Get
        End Property

        Public ReadOnly Property ObjectType() As ConfigurationObjectType
            Get
                Return _ObjectType
            End Get
        End Property

        Public ReadOnly Property Source() As Source
            Get
                Return _Source
            End Get
        End Property

        Public ReadOnly Property Loader() As Loader
            Get
                Return _Loader
            End Get
        End Property

        Public ReadOnly Property Reader() As ReaderBase
            Get
                Return _Reader
            End Get
        End Property

        Public ReadOnly Property Results() As XmlElement
            Get
                Return _Results
            End Get
        End Property

        Public ReadOnly Property Exception() As Exception
            Get
                Return _Exception
            End Get
        End Property

        Public Function ToXmlString() As String
            Return ToXml.OuterXml
        End Function

        Public Function ToXml() As XmlElement
            Dim xml As XmlDocument = New XmlDocument
            ' The root element is named "ConfigurationManager.Event", with the event and object
            ' types written by their enum names.
            xml.AppendChild(xml.CreateElement("ConfigurationManager.Event"))

            With xml.DocumentElement
                .SetAttribute("EventType", _EventType.ToString)
                .SetAttribute("ObjectName", _ObjectName)
                .SetAttribute("ObjectType", _ObjectType.ToString)

                ' Source, Loader, Reader and Results each add a child element only when they are
                ' not Nothing.
                If _Source IsNot Nothing Then
                    Dim xSource As XmlElement = xml.CreateElement("Source")
                    .AppendChild(xSource)
                End If

                If _Loader IsNot Nothing Then
                    Dim xLoader As XmlElement = xml.CreateElement("Loader")
                    .AppendChild(xLoader)
                End If

                If _Reader IsNot Nothing Then
                    Dim xReader As XmlElement = xml.CreateElement("Reader")
                    .AppendChild(xReader)
                End If

                If _Results IsNot Nothing Then
                    Dim xResults As XmlElement = xml.CreateElement("Results")
                    .AppendChild(xResults)
                End If

                ' The exception text, including its stack trace, goes into a CDATA section, so
                ' characters such as < are not escaped.
                If _Exception IsNot Nothing Then
                    Dim xException As XmlElement = xml.CreateElement("Exception")
                    With xException
                        .AppendChild(xml.CreateCDataSection(_Exception.ToString))
                    End With
                    .AppendChild(xException)
                End If
            End With
            ' The returned element still belongs to the new document, so inserting it into another
            ' document needs ImportNode.
            Return xml.DocumentElement
        End Function
    End Class
End Namespace
