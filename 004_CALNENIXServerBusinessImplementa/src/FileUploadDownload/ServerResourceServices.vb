' Resolves, and creates if needed, the folder on disk where uploaded resources of a given type are
' stored for a seat. The path is read from the seat's server installation configuration. Every
' failure is logged as fatal and rethrown as InvalidResourcePathException, carrying the original
' exception.
Imports System.IO
Imports System.Xml
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Diagnostics
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.BusinessMessages.FileUploadDownload
Imports CALNENIX.Server.Implementation.InstallationDatabase


Namespace FileUploadDownload
    Public Class ServerResourceServices

#Region "Construction"
        Private Sub New()
        End Sub
#End Region

#Region "Methods"

        Public Shared Function GetRootPath(ByVal seatInformation As SeatInformation, ByVal resourceType As UploadResourceType) As String
            Dim strRootPath As String = String.Empty

            Try
                Dim installConfig As XmlDocument = InstallationInfoHelper.GetServerConfig(seatInformation)
                Dim strResourceType As String = [Enum].GetName(GetType(UploadResourceType), resourceType)

                ' Reads the Path attribute of the UploadRoot element whose Name equals the enum
                ' name, starting from the document's last child node. If no such element exists,
                ' SelectSingleNode yields Nothing, and reading .Value throws into the Catch below.
                strRootPath = installConfig.LastChild.SelectSingleNode("./UploadRoots/UploadRoot[@Name='" + strResourceType + "']/@Path").Value

                If Not String.IsNullOrEmpty(strRootPath) Then
                    ' The ##DBNAME## placeholder lets one configured path serve several databases
                    ' by inserting the seat's database name.
                    strRootPath = strRootPath.Replace("##DBNAME##", seatInformation.DatabaseName)
                End If

                If Not Directory.Exists(strRootPath) Then
                    Directory.CreateDirectory(strRootPath)
                End If

                Return strRootPath
            Catch ex As Exception
                Dim strErrorMessage As String = String.Format("Cannot access the root path '{0}' for the resource '{1}'. {2}", strRootPath, resourceType, ex.Message)
                DiagnosticsServices.DiagnosticsLogging.Fatal(DiagnosticsEventCategory.Configuration, ex, strErrorMessage)
                Throw New InvalidResourcePathException(strErrorMessage, ex)
            End Try
        End Function

#End Region
    End Class
End Namespace
