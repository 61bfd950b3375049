' Loads a named configuration XML by asking each registered source, from last to first, through
' the reader that Manager supplies for the source's type. It also gathers requested layers across
' sources. The first source that returns a node supplies the base document. When layers are
' pending, sources visited later contribute only their Layer elements until every requested layer
' name is found. Subclasses can hook OnAfterLoad and OnBeforeSave, and Save writes to the last
' source in the list.
Imports System.Xml
Imports CALNENIX.Enumerations
Imports CALNENIX.Exceptions

Namespace Configuration
    Public Class Loader
        ''' <summary>
        ''' Order matters: Load visits the sources from the end backwards, and Save writes to the
        ''' last one.
        ''' </summary>
        Private _Sources As ArrayList
        ''' <summary>
        ''' Keys are the layer names Load must find before it stops visiting sources.
        ''' </summary>
        Private _Layers As Specialized.ListDictionary

        ''' <summary>
        ''' When false, Layers returns the stored field, which is Nothing unless it was created
        ''' earlier, and assignments to Layers are ignored.
        ''' </summary>
        <CLSCompliant(False)> _
        Protected _CanLayer As Boolean
        ''' <summary>
        ''' On by default, so loaded nodes are stamped with the URI of the source they came from.
        ''' </summary>
        <CLSCompliant(False)>
        Protected _AddSourceURIAttribute As Boolean = True
        <CLSCompliant(False)> _
        Protected _CacheEnabled As Boolean

        Public Property CacheEnabled() As Boolean
            Get
                Return _CacheEnabled
            End Get
            Set(value As Boolean)
                _CacheEnabled = value
            End Set
        End Property

        Public Property Sources() As ArrayList
            Get
                If _Sources Is Nothing Then
                    _Sources = New ArrayList
                End If
                Return _Sources
            End Get
            Set(ByVal value As ArrayList)
                _Sources = value
            End Set
        End Property

        Public Property Layers() As Specialized.ListDictionary
            Get
                If _CanLayer Then
                    If _Layers Is Nothing Then
                        _Layers = New Specialized.ListDictionary
                    End If
                End If
                Return _Layers
            End Get
            Set(ByVal value As Specialized.ListDictionary)
                If _CanLayer Then
                    _Layers = value
                End If
            End Set
        End Property

        Public Function Load(ByVal Name As String) As XmlNode
            Dim xml As XmlDocument = Nothing
            Dim xNode As XmlNode = Nothing
            Dim reader As ReaderBase = Nothing
            Dim pendingLayers As Specialized.ListDictionary = Nothing
            ' A copy is taken so that crossing off found layers leaves Layers itself untouched.
            If _CanLayer Then
                ' Count is used as a Boolean, so an empty Layers leaves pendingLayers as Nothing.
                If Me.Layers.Count Then
                    pendingLayers = New Specialized.ListDictionary
                    For Each item As DictionaryEntry In _Layers
                        pendingLayers.Add(item.Key, item.Value)
                    Next
                End If
            End If

            Dim pass As Integer
            Dim inputSource As Source
            Dim ex As Exception
            Dim xResults As XmlElement
            Dim xTemp As XmlElement

            ' Example: with sources A, B, C and pending layers X and Y, C is read first. If C
            ' returns Layer X, it becomes the base and X is crossed off. If B then returns Layer
            ' Y, that element is appended, Y is crossed off, and A is never read.
            For pass = _Sources.Count - 1 To 0 Step -1
                inputSource = _Sources.Item(pass)
                reader = Manager.Instance.GetReader(inputSource.Type)

                Try
                    xNode = reader.Read(inputSource, Name, pendingLayers)
                Catch ex
                    ' Any reader failure is rethrown as a fatal CalnenixException that names the
                    ' setting, the source, its URI and its type.
                    Throw New CalnenixException($"Error reading {Name} from source {inputSource.Name} ({inputSource.URI}) of type {inputSource.Type.ToString}.", ex, CALNENIXExceptionSeverityLevel.Fatal)
                End Try

                If xNode IsNot Nothing Then
                    If _AddSourceURIAttribute Then
                        '
                        ' Tag layers and the first non-layer subnode of base layer with SourceURI attribute
                        '
                        For Each xResults In xNode.SelectNodes("*[not(name()='Layers')][1]|Layer[*]")
                            xResults.SetAttribute("SourceURI", inputSource.URI.ToString)
                        Next
                    End If

                    '
                    ' Load xml into a new XmlDocument
                    '
                    If xml Is Nothing Then
                        xml = New XmlDocument
                        xml.AppendChild(xml.ImportNode(xNode, True))

                        '
                        ' If there are no layers, we have read the requested settings and are finished
                        '
                        If pendingLayers Is Nothing OrElse pendingLayers.Count = 0 Then
                            Exit For
                        End If
                    Else
                        ' Later sources add only their non-empty Layer elements under the base
                        ' root; their other content is ignored.
                        For Each xTemp In xNode.SelectNodes("Layer[*]")
                            xml.DocumentElement.AppendChild(xml.ImportNode(xTemp, True))
                        Next
                    End If
                    ' This is reached only while layers are pending, because a base with nothing
                    ' pending exits above. Removing a name that is not pending does nothing.
                    For Each xTemp In xNode.SelectNodes("Layer[*]")
                        pendingLayers.Remove(xTemp.GetAttribute("Name"))
                    Next
                    If pendingLayers.Count = 0 Then
                        Exit For
                    End If
                End If
            Next
            ' Nothing comes back when no source returned a node, and OnAfterLoad is then skipped.
            If xml IsNot Nothing Then
                OnAfterLoad(xml.DocumentElement)
                Return xml.DocumentElement
            Else
                Return Nothing
            End If
        End Function

        Protected Overridable Sub OnAfterLoad(ByVal xml As XmlElement)
        End Sub

        Protected Overridable Sub OnBeforeSave(ByVal xml As XmlElement)
        End Sub

        ''' <summary>
        ''' The whole owner document's root is written, not only the passed element, and the
        ''' reader's result is returned. ClearReadOnly goes to the reader unchanged.
        ''' </summary>
        Public Function Save(ByVal xml As XmlElement, ByVal Name As String, Optional ByVal ClearReadOnly As Boolean = False) As Boolean
            Dim xDoc As XmlDocument = xml.OwnerDocument

            OnBeforeSave(xml)
            Dim outputSource As Source = _Sources.Item(Sources.Count - 1)
            Dim reader As ReaderBase = Manager.Instance.GetReader(outputSource.Type)
            Return reader.Write(outputSource, xDoc.DocumentElement, Name, ClearReadOnly)
        End Function
    End Class
End Namespace
