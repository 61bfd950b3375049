' Shared, stateless helpers that build, query, merge and transform XmlElement trees, always
' creating new nodes through the parent's owning document. MergeNodes recurses through a source
' tree, finds or creates a matching target element by a key attribute quoted through XPathLiteral,
' and copies attributes with MergeAttributes. GetPath joins ancestor attribute values into one
' string, and TransformXml applies an XSLT stylesheet and reloads the output as a fresh document.
Imports System.Xml.Xsl
Imports System.Text
Imports System.IO

<Serializable> _
Public Class XMLHelper
  Public Shared Function Assert(ByVal Element As Xml.XmlElement, ByVal AttributeName As String) As Boolean
    If Element Is Nothing Then
      Return False
    Else
      ' A missing attribute comes back as an empty string and falls to Case Else, giving False.
      ' The comparison ignores case, so "YES" counts as true.
      Select Case Element.GetAttribute(AttributeName).ToLower
        Case "true", "1", "yes", "t", "y"
          Return True
        Case Else
          Return False
      End Select
    End If
  End Function

  Public Shared Function AddElement(ByVal ParentElement As Xml.XmlElement, ByVal ElementName As String, Optional ByVal Text As String = "") As Xml.XmlElement
    If ParentElement Is Nothing Then
      Return Nothing
    Else
      Dim NewElement As Xml.XmlElement
      NewElement = CType(ParentElement.AppendChild(ParentElement.OwnerDocument.CreateElement(ElementName)), Xml.XmlElement)
      ' An empty Text adds no text node, so the result serializes as an empty element.
      If Text <> "" Then
        NewElement.InnerText = Text
      End If
      Return NewElement
    End If
  End Function

  ''' <summary>
  ''' Attributes is an N-by-2 array: column 0 holds the name and column 1 the value, one attribute
  ''' per row. A repeated name keeps the later value.
  ''' </summary>
  Public Shared Function AddElement(ByVal ParentElement As Xml.XmlElement, ByVal ElementName As String, ByVal Attributes As String(,)) As Xml.XmlElement
    Dim intCounter As Integer
    Dim NewElement As Xml.XmlElement = AddElement(ParentElement, ElementName, "")
    If Not NewElement Is Nothing Then
      For intCounter = 0 To Attributes.GetUpperBound(0)
        NewElement.SetAttribute(Attributes(intCounter, 0), Attributes(intCounter, 1))
      Next
    End If
    Return NewElement
  End Function

  Public Shared Sub MergeAttributes(ByVal SourceElement As Xml.XmlElement, ByVal DestinaionElement As Xml.XmlElement, Optional ByVal Overwrite As Boolean = False)
    For Each attr As Xml.XmlAttribute In SourceElement.Attributes
      If Overwrite OrElse Not DestinaionElement.HasAttribute(attr.Name) Then
        DestinaionElement.SetAttribute(attr.Name, attr.Value)
      End If
    Next
  End Sub

  ''' <summary>
  ''' The key is searched among all descendants of TargetParent, not only its direct children.
  ''' Source attributes then overwrite the match's, and each source child element merges under the
  ''' match. A source element without the key matches only a target element whose key is present but
  ''' empty.
  ''' </summary>
  Public Shared Sub MergeNodes(ByVal SourceElement As Xml.XmlElement, ByVal TargetParent As Xml.XmlElement, Optional ByVal KeyAttributeName As String = "id")
    Dim id As String = SourceElement.GetAttribute(KeyAttributeName)
    Dim Match As Xml.XmlElement = CType(TargetParent.SelectSingleNode(".//*[@" & KeyAttributeName & "=" & XPathLiteral(id) & "]"), Xml.XmlElement)
    If Match Is Nothing Then
      Match = TargetParent.OwnerDocument.CreateElement(SourceElement.Name)
      TargetParent.AppendChild(Match)
    End If
    MergeAttributes(SourceElement, Match, True)
    For Each childElement As Xml.XmlElement In SourceElement.SelectNodes("*")
      MergeNodes(childElement, Match, KeyAttributeName)
    Next
  End Sub

  ''' <summary>
  ''' Quotes a value for XPath: single quotes when it has none, double quotes when it has no double
  ''' quote, otherwise concat pieces. For example, it's"x" becomes concat('it', "'", 's"x"').
  ''' </summary>
  Private Shared Function XPathLiteral(ByVal Value As String) As String
    If Not Value.Contains("'") Then Return "'" & Value & "'"
    If Not Value.Contains("""") Then Return """" & Value & """"
    Return "concat('" & Value.Replace("'", "', ""'"", '") & "')"
  End Function

  Public Shared Function GetElement(ByVal Element As System.Xml.XmlElement, ByVal ChildName As String) As System.Xml.XmlElement
    ' GetElementsByTagName searches all descendants in document order, so the match may be a
    ' grandchild. Only when there is none is a new direct child appended.
    Dim Elements As Xml.XmlNodeList = Element.GetElementsByTagName(ChildName)
    If Elements.Count > 0 Then
      Return CType(Elements(0), Xml.XmlElement)
    Else
      If Element.OwnerDocument Is Nothing Then
        Return Nothing
      Else
        Return CType(Element.AppendChild(Element.OwnerDocument.CreateElement(ChildName)), Xml.XmlElement)
      End If
    End If
  End Function

  Public Shared Function GetPath(ByVal Element As Xml.XmlElement, ByVal AttributeName As String, Optional ByVal IncludeSelf As Boolean = False, _
                                 Optional ByVal Delimiter As String = ".") As String
    ' I added the name() predicate to the attribute for performance and security.
    ' Not knowing the case of letters in the XMLName used in the AttributeName variable
    ' could result in poor performance and a possible namespace exception.
    Dim CompoundAxis As String
    Dim Path As String = String.Empty
    If IncludeSelf Then
      CompoundAxis = "ancestor-or-self"
    Else
      CompoundAxis = "ancestor"
    End If
    ' normalize-space skips ancestors whose attribute is missing or blank. The nodes come back in
    ' document order, so a root with name="a" above a child with name="b" gives "a.b" for the
    ' child when IncludeSelf is set.
    Dim nl As Xml.XmlNodeList = Element.SelectNodes(CompoundAxis & "::*[normalize-space(@*[name()='" & AttributeName & "'])]")
    If nl.Count > 0 Then
      Dim buf As New StringBuilder
      Dim child As Xml.XmlElement
      For Each child In nl
        buf.Append(child.GetAttribute(AttributeName))
        buf.Append(Delimiter)
      Next
      ' Drops the last character, which with the default "." is the trailing separator.
      buf.Length -= 1
      Path = buf.ToString()
    End If
    Return Path
  End Function

  Public Shared Function TransformXml(ByVal Source As Xml.XmlElement, ByVal style As Xml.XmlElement, Optional ByVal Args As XsltArgumentList = Nothing) As Xml.XmlDocument
    Dim transform As XslCompiledTransform = New XslCompiledTransform()
    transform.Load(style)

    Dim stream As MemoryStream = New MemoryStream()
    transform.Transform(Source, Args, stream)
    ' Transform leaves the stream at its end, so it is rewound before Load reads the output back
    ' as one well-formed document.
    stream.Seek(0, SeekOrigin.Begin)
    Dim Doc As Xml.XmlDocument = New Xml.XmlDocument()
    Doc.Load(stream)
    Return Doc
  End Function

End Class
