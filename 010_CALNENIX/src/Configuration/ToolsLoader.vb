Imports System.IO
Imports System.Reflection
Imports System.Xml
Imports System.Xml.Xsl

Namespace Configuration

    ''' <summary>
    ''' Provides services to load a tools configuration.
    ''' </summary>
    Public Class ToolsLoader
        Inherits Loader

        ''' <summary>
        ''' Create a new instance of the <c>ToolsLoader</c> class.
        ''' </summary>
        Public Sub New()
            ' Tools definitions are layered across sources.
            _CanLayer = True
        End Sub

        ''' <summary>
        ''' Passed as the XSLT parameter "mode" to ResolveTools.xslt. An empty Mode also passes
        ''' "artifacts" = "none" to SimpleInheritance.xslt.
        ''' </summary>
        Private _Mode As String = String.Empty
        ''' <summary>
        ''' Gets or sets the mode for resolving the tools configuration.
        ''' </summary>
        Public Property Mode As String
            Get
                Return _Mode
            End Get
            Set(value As String)
                _Mode = value
            End Set
        End Property

        ''' <summary>
        ''' Get the embedded resource.
        ''' </summary>
        ''' <param name="FileName"></param>
        ''' <returns>Manifest resource stream</returns>
        Private Shared Function GetBaseResourceStream(ByVal FileName As String) As Stream
            Dim Result As Stream

            Try
                ' FileName must be the full manifest resource name. An unknown name returns
                ' Nothing, and any exception is turned into Nothing too, so callers must check for
                ' Nothing.
                Result = [Assembly].GetExecutingAssembly().GetManifestResourceStream(FileName)
            Catch ex As Exception
                Result = Nothing
            End Try

            Return Result
        End Function

        ''' <summary>
        ''' Resolve the tools configuration on inheritance.
        ''' </summary>
        ''' <param name="xml">The <c>Tools</c> element of a tools configuration XML.</param>
        Protected Overrides Sub OnAfterLoad(ByVal xml As XmlElement)
            Dim doc As New XmlDocument
            ' The element is copied into its own document so the stylesheets see it as the root.
            doc.Load(New XmlNodeReader(xml))
            Dim args As New XsltArgumentList
            args.AddParam("mode", "", _Mode)
            Dim resolved = XmlHelper.TransformXml(doc.DocumentElement, DirectCast(Manager.Instance.GetObject("ResolveTools.xslt", ConfigurationObjectType.Stylesheet), XmlElement), args)
            ' The argument list is reused, so "mode" is cleared first. With a non-empty Mode,
            ' SimpleInheritance gets no parameters.
            args.Clear()
            If _Mode = "" Then
                args.AddParam("artifacts", "", "none")
            End If
            ' Inheritance is resolved on the output of ResolveTools, not on the loaded XML.
            doc = XmlHelper.TransformXml(resolved.DocumentElement, DirectCast(Manager.Instance.GetObject("SimpleInheritance.xslt", ConfigurationObjectType.Stylesheet), XmlElement), args)
            Dim result As XmlElement = DirectCast(xml.OwnerDocument.ImportNode(doc.DocumentElement, True), XmlElement)
            ' An element with no parent is left unchanged.
            If xml.ParentNode IsNot Nothing Then
                xml.ParentNode.ReplaceChild(result, xml)
            End If
        End Sub

        ''' <summary>
        ''' Apply any changes that were made to designer visible attributes of the toolfiles to the source documents.
        ''' </summary>
        ''' <param name="xml"></param>
        Protected Overrides Sub OnBeforeSave(ByVal xml As XmlElement)
            Dim doc = New XmlDocument()
            doc.Load(New XmlNodeReader(xml))
            ' Applies UnresolveTools then SimpleDisinherit, the reverse of the order in which
            ' OnAfterLoad applies ResolveTools and SimpleInheritance.
            doc = XmlHelper.TransformXml(doc.DocumentElement, DirectCast(Manager.Instance.GetObject("UnresolveTools.xslt", ConfigurationObjectType.Stylesheet), XmlElement), Nothing)
            Dim newDoc = XmlHelper.TransformXml(doc.DocumentElement, DirectCast(Manager.Instance.GetObject("SimpleDisinherit.xslt", ConfigurationObjectType.Stylesheet), XmlElement), Nothing)
            Dim result As XmlElement = DirectCast(xml.OwnerDocument.ImportNode(newDoc.DocumentElement, True), XmlElement)
            ' An element with no parent is left unchanged.
            If xml.ParentNode IsNot Nothing Then
                xml.ParentNode.ReplaceChild(result, xml)
            End If
        End Sub

    End Class

End Namespace
