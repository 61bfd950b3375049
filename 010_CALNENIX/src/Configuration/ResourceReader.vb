Imports CALNENIX.Enumerations.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Xml

Namespace Configuration
Public Class ResourceReader : Inherits ReaderBase

#Region " Public Methods "

    Public Overrides Function ReadXml(ByVal Source As Source,
                                      ByVal Name As String,
                                      ByVal LayerName As String) As XmlNode

        If Path.GetExtension(Name).Length = 0 Then
            Name = Path.GetFileName(Name) & ".xml"
        End If

        Dim filePath As String = Source.URI.LocalPath.Replace("/", Path.DirectorySeparatorChar)

        If Not File.Exists(filePath) Then Return Nothing

        Dim asm As Assembly = Assembly.LoadFile(filePath)

        If Not asm Is Nothing Then
            Dim stream As Stream = asm.GetManifestResourceStream(Name)
            'If the stream is nothing but we have a Fragment in the URI it means the resource file has a default
            'namespace that's not getting stripped out of the resource name.  Try loading the file again with the namespace.
            If stream Is Nothing And Source.URI.Fragment.Length > 0 Then
                stream = asm.GetManifestResourceStream(Source.URI.Fragment.Substring(1) & "." & Name)
            End If
            If Not stream Is Nothing Then

                Using stream
                    Dim doc As New XmlDocument
                    doc.Load(stream)

                    Return doc.DocumentElement
                End Using
            End If

        End If

        Return Nothing

    End Function

    Public Overrides Function ReadXml(ByVal XmlUri As Uri) As XmlElement

        Return Nothing

    End Function

    Public Overrides Function WriteXml(ByVal XmlUri As Uri) As XmlElement
        Return Nothing
    End Function


    Public Overrides Function WriteXml(ByVal Source As Source,
                                       ByVal xml As XmlNode,
                                       ByVal Name As String,
                                       Optional ByVal ClearReadOnly As Boolean = False) As Boolean

    End Function


#End Region
End Class
End Namespace
