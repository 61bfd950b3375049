Imports CALNENIX.Enumerations.Configuration
Imports System.Collections.Specialized
Imports System.Xml

Namespace Configuration
''' <summary>
''' This is the base class for the ConfigReaders
''' </summary>
Public MustInherit Class ReaderBase


    Public Function Read(ByVal Source As Source,
                         ByVal Name As String,
                         ByVal EmptyLayers As ListDictionary) As XmlNode


        If Not EmptyLayers Is Nothing AndAlso EmptyLayers.Count > 0 Then
            Return ReadLayers(Source, Name, EmptyLayers)
        Else
            Return ReadXml(Source, Name, String.Empty)
        End If

    End Function

    Public MustOverride Function ReadXml(ByVal Source As Source,
                                         ByVal Name As String,
                                         ByVal LayerName As String) As XmlNode


    Public MustOverride Function ReadXml(ByVal XmlUri As Uri) As XmlElement

    Public MustOverride Function WriteXml(ByVal XmlUri As Uri) As XmlElement


    ''' <summary>
    ''' If some or all of the Layers in the Source are empty then we construct our XmlNode
    ''' using whatever layers exist in the Source.  We preserve the place of the empty Layers
    ''' as specified by the variable EmptyLayers sent into this method. A node for the Empty layer
    ''' is only created if the source contains more than 1 Layer (The Base layer cannot be empty).
    ''' </summary>
    Public Overridable Function ReadLayers(ByVal Source As Source,
                                           ByVal Name As String,
                                           ByVal EmptyLayers As ListDictionary) As XmlNode

        Dim xLayers As New XmlDocument
        xLayers.AppendChild(xLayers.CreateElement("Layers"))

        Dim node As XmlNode
        For Each layer As DictionaryEntry In EmptyLayers

            node = ReadXml(Source, Name, CStr(layer.Value))
            If Not node Is Nothing Then
                Dim elemLayer As XmlElement = xLayers.CreateElement("Layer")
                elemLayer.SetAttribute("Name", CStr(layer.Value))
                elemLayer.AppendChild(xLayers.ImportNode(node, True))
                xLayers.DocumentElement.AppendChild(elemLayer)
            End If

        Next

        Return xLayers.DocumentElement

    End Function

    Public Overridable Function WriteLayers() As Boolean
        Return False
    End Function

    Public Function Write(ByVal Source As Source,
                          ByVal xml As XmlNode,
                          ByVal Name As String,
                          Optional ByVal ClearReadOnly As Boolean = False) As Boolean

        'Currently, WriteLayers is not implemented (to write out a document for each layer)
        'Instead we just call WriteXml to write out the entire document.
        Return WriteXml(Source, xml, Name, ClearReadOnly)

    End Function

    Public MustOverride Function WriteXml(ByVal Source As Source,
                                          ByVal xml As XmlNode,
                                          ByVal Name As String,
                                          Optional ByVal ClearReadOnly As Boolean = False) As Boolean


End Class
End Namespace
