' Treats the source URI as a folder holding one XML file per name, with layers as subfolders. The
' name-based ReadXml builds the file path and delegates to the URI overload. That overload loads
' the file and tags its root element with the URI it came from. Unlike FileReader, load and save
' failures are rethrown as an ApplicationException that names the path.
Imports CALNENIX.Enumerations.Configuration
Imports System.IO
Imports System.Xml

Namespace Configuration
Public Class FolderReader : Inherits ReaderBase


#Region " Public Methods "

    Public Overrides Function ReadXml(ByVal Source As Source, _
                                      ByVal Name As String, _
                                      ByVal LayerName As String) As System.Xml.XmlNode

        ' A name without an extension loses its directory part and gets .xml appended, e.g.
        ' Reports\Orders becomes Orders.xml. A name with an extension is used as given.
        If Path.GetExtension(Name).Length = 0 Then
            Name = Path.GetFileName(Name) & ".xml"
        End If

        Dim sFullFileName As String
        ' A Nothing layer reads from the folder itself; otherwise the layer is a subfolder, e.g.
        ' Custom gives Custom\Orders.xml.
        If LayerName Is Nothing Then
            sFullFileName = Name
        Else
            sFullFileName = Path.Combine(LayerName, Name)
        End If

        Dim url As New System.UriBuilder(Source.URI.ToString)
        url.Path = Path.Combine(url.Path, sFullFileName)

        Debug.WriteLine("CALNENIX.Shared.Configuration.Readers.FolderReader: Looking for " & Name & " at " & url.Uri.LocalPath)

        Return ReadXml(url.Uri)

    End Function

    Public Overrides Function WriteXml(ByVal Source As Source,
                                       ByVal xml As XmlNode,
                                       ByVal Name As String,
                                       Optional ByVal ClearReadOnly As Boolean = False) As Boolean

        Dim bResult As Boolean = False

        If Path.GetExtension(Name).Length = 0 Then
            Name = Path.GetFileName(Name) & ".xml"
        End If

        ' Writes go straight into the source folder; no layer subfolder is applied.
        Dim sShortFileName As String = Name
        Dim url As New System.UriBuilder(Source.URI.ToString)
        url.Path = Path.Combine(url.Path, sShortFileName)

        Dim sFullName As String = url.Uri.LocalPath
        Dim doc As New XmlDocument()

        Try
            Dim reader As XmlNodeReader
            reader = New XmlNodeReader(xml)

            If ClearReadOnly AndAlso File.Exists(sFullName) AndAlso (File.GetAttributes(sFullName) And FileAttributes.ReadOnly) <> 0 Then
                File.SetAttributes(sFullName, File.GetAttributes(sFullName) And Not FileAttributes.ReadOnly)
            End If

            doc.Load(reader)
            doc.Save(sFullName)
            bResult = True
        Catch ex As Exception
            Throw New ApplicationException(String.Format("Could not save xml in FolderReader.WriteXml ({0})", sFullName), ex)
        End Try

        ' The method either returns True here or throws.
        Return bResult

    End Function

    Public Overrides Function ReadXml(ByVal XmlUri As System.Uri) As System.Xml.XmlElement

        Dim sFile As String = XmlUri.LocalPath
        ' A missing file gives Nothing rather than an exception.
        If File.Exists(sFile) Then
            Dim doc As New XmlDocument()
            Try
                doc.Load(sFile)
                ' The root's URI attribute records where the returned element was loaded from.
                doc.DocumentElement.SetAttribute("URI", XmlUri.ToString)
            Catch ex As Exception
                Throw New ApplicationException(String.Format("Could not load xml in FolderReader.ReadXml ({0})", sFile), ex)
            End Try


            Return doc.DocumentElement
        End If

        Return Nothing

    End Function

    Public Overrides Function WriteXml(ByVal XmlUri As System.Uri) As System.Xml.XmlElement
        Return Nothing
    End Function

#End Region


End Class
End Namespace
