' Reads and writes named XML configuration entries for a Source, from a local XML file or, when
' the URI's local path has no directory part, through Manager.Instance by file name. ReadXml loads
' the document, can narrow it to a named layer, then returns the first second-level element whose
' Name attribute matches without regard to case. WriteXml saves a given node as a whole file at
' the source path. The Uri-only overloads return Nothing.
Imports CALNENIX.Enumerations.Configuration
Imports System.IO
Imports System.Xml

Namespace Configuration
Public Class FileReader : Inherits ReaderBase


#Region " Public Methods "

    Public Overrides Function ReadXml(ByVal Source As Source, _
                                      ByVal Name As String, _
                                      ByVal LayerName As String) As System.Xml.XmlNode

        Dim xml As XmlNode

        'If the Path portion of the URI has no length then use the Manager.Instance.GetObject method
        'to read from VSS.
        If Path.GetDirectoryName(Source.URI.LocalPath) Is Nothing Then
            xml = Manager.Instance.GetObject(Path.GetFileName(Source.URI.LocalPath), ConfigurationObjectType.GenericXML)
            If LayerName.Length > 0 Then
                ' If no layer has this Name, xml becomes Nothing and the method returns Nothing.
                xml = xml.SelectSingleNode("/Layers/Layer[@Name='" & LayerName & "']/*")
            End If
        Else
            Dim stream As Stream = Nothing
            Dim doc As New XmlDocument

            Try

                ' Any failure to open or parse the file leaves doc empty, so DocumentElement is
                ' Nothing and the method returns Nothing.
                stream = New FileStream(Source.URI.LocalPath, FileMode.Open, FileAccess.Read, FileShare.Read)
                Dim reader As New OmitDefaultNamespaceXmlTextReader(stream)
                doc.Load(reader)

            Catch ex As Exception

            Finally
                If Not stream Is Nothing Then stream.Close()
            End Try

            xml = doc.DocumentElement
        End If

        If Not xml Is Nothing Then
            ' translate upper-cases only the ASCII letters of the Name attribute and Name.ToUpper
            ' upper-cases the request, so "policyScreen" matches Name="PolicyScreen".
            Return xml.SelectSingleNode(String.Format("/*/*[translate(@Name,'abcdefghijklmnopqrstuvwxyz', 'ABCDEFGHIJKLMNOPQRSTUVWXYZ')='{0}']", Name.ToUpper))
        End If

        Return Nothing

    End Function

    Public Overrides Function ReadXml(ByVal XmlUri As System.Uri) As System.Xml.XmlElement
        Return Nothing
    End Function

    Public Overrides Function WriteXml(ByVal XmlUri As System.Uri) As System.Xml.XmlElement
        Return Nothing
    End Function


    Public Overrides Function WriteXml(ByVal Source As Source,
                                       ByVal xml As XmlNode,
                                       ByVal Name As String,
                                       Optional ByVal ClearReadOnly As Boolean = False) As Boolean

        Dim bResult As Boolean = False

        'Build the XmlDocument from the node we're passed in
        If Path.GetDirectoryName(Source.URI.LocalPath) Is Nothing Then
            ' Exit Function returns False here, the default for Boolean, so nothing is written.
            Exit Function
        End If

        Dim stream As Stream = Nothing
        Dim doc As New XmlDocument

        Try

            ' Loading through XmlNodeReader copies the node into a new document, where it becomes
            ' the document element that gets saved.
            Dim reader As New XmlNodeReader(xml)
            doc.Load(reader)

            ' Only the ReadOnly bit is cleared and any other attributes are kept, and this happens
            ' only when the caller asks for it.
            If ClearReadOnly AndAlso File.Exists(Source.URI.LocalPath) AndAlso
                    (File.GetAttributes(Source.URI.LocalPath) And FileAttributes.ReadOnly) <> 0 Then
                File.SetAttributes(Source.URI.LocalPath, File.GetAttributes(Source.URI.LocalPath) And Not FileAttributes.ReadOnly)
            End If

            ' FileMode.Create replaces the old contents, and True is returned only after Save has
            ' finished.
            stream = New FileStream(Source.URI.LocalPath, FileMode.Create, FileAccess.Write, FileShare.Write)
            doc.Save(stream)
            bResult = True

        Catch ex As Exception

        Finally
            If Not stream Is Nothing Then stream.Close()
        End Try

        Return bResult

    End Function

#End Region


End Class
End Namespace
