Imports System.IO
Imports System.Xml.XPath
Imports System.Xml
Imports CALNENIX.Messaging
Imports CALNENIX.Server.BusinessMessages.PublishingServices
Imports CALNENIX.Server.Implementation
Imports CALNENIX.Server.BusinessMessages.FileUploadDownload
Imports CALNENIX.Server.BusinessMessages

Namespace PublishingServices
    Public Class ScreenInformationRequestConsumer
        Implements ISynchronousMessageProcessor

        ''' <summary>
        ''' Processes the synchronous.
        ''' </summary>
        ''' <param name="message">The message.</param>
        ''' <returns></returns>
        Public Function ProcessSync(message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
            Dim screenInfoRequest As ScreenInformationRequest
            Dim screenInfoResponse As ScreenInformationResponse

            screenInfoRequest = DirectCast(message, ScreenInformationRequest)
            screenInfoResponse = New ScreenInformationResponse()

            Dim sourceRoot As String =
               ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue(
                  "AutoUpdater.StorageRootFolder")
            Dim SystemSourceFolder As String

            'get the path where screen info files are located
            Dim installName = InstallationDatabase.InstallationInfoHelper.GetFullRelativeUri(
                  ServerUtilityFunctions.FetchSeatInformationFromMessage(message))
            Dim upgradeTarget = Path.Combine(sourceRoot, installName)

            If screenInfoRequest.PublishingSource = PublishingSourceType.LayoutDesigner Then
                SystemSourceFolder = Path.Combine(upgradeTarget, "Config", "WebForms")
            Else
                SystemSourceFolder = Path.Combine(upgradeTarget, "Config", "Forms")
            End If

            Dim CustomSourceFolder As String = Path.Combine(SystemSourceFolder, "Custom")
            Dim errorInfo As String = ""

            Try
                'For the list of file send only file names without extension, not full paths at the server
                Dim ScreenInfo As DataSet = GetNewDataset()

                If screenInfoRequest.PublishingSource = PublishingSourceType.LayoutDesigner Then
                    UpdateWebData(CustomSourceFolder, screenInfoRequest.IncludeHashsum, ScreenInfo, "C")
                    UpdateWebData(SystemSourceFolder, screenInfoRequest.IncludeHashsum, ScreenInfo, "B")
                Else
                    If screenInfoRequest.ScreenType = Enumerations.Configuration.ConfigurationLayerType.Custom OrElse screenInfoRequest.ScreenType = Enumerations.Configuration.ConfigurationLayerType.All Then
                        UpdateData(CustomSourceFolder, screenInfoRequest.IncludeHashsum, ScreenInfo, "C")
                    End If
                    If screenInfoRequest.ScreenType = Enumerations.Configuration.ConfigurationLayerType.Base OrElse screenInfoRequest.ScreenType = Enumerations.Configuration.ConfigurationLayerType.All Then
                        UpdateData(SystemSourceFolder, screenInfoRequest.IncludeHashsum, ScreenInfo, "B")
                    End If
                End If
                screenInfoResponse.ScreenInfo = ScreenInfo
            Catch e As Exception
                Dim exceptionMessage As String = "An error occurred while generating screen information. Base Path: " + SystemSourceFolder + " Custom Path: " + CustomSourceFolder + Environment.NewLine + e.Message

                Throw New IOOperationException(exceptionMessage, e)
            End Try

            Return screenInfoResponse
        End Function

        ''' <summary>
        ''' Sets the ScreenInfo dataset collected for files in the provided folder with specified hash info
        ''' </summary>
        ''' <param name="FolderPath"></param>
        ''' <param name="IncludeHashsum"></param>
        ''' <param name="ScreenInfo"></param>
        Private Sub UpdateData(ByVal FolderPath As String, ByVal IncludeHashsum As Boolean, ByVal ScreenInfo As DataSet, ByVal Layer As String)
            Dim hash As String = ""

            If Directory.Exists(FolderPath) Then
                For Each thisFile In Directory.GetFiles(FolderPath, "*.xml")
                    'Here we are not loading the xml but including the hash sum for it
                    If (IncludeHashsum) Then
                        hash = GetHashsum(Path.ChangeExtension(thisFile, "dll"))
                    End If

                    thisFile = System.IO.Path.GetFileNameWithoutExtension(thisFile)
                    'For multiple screen
                    ScreenInfo.Tables(0).Rows.Add(New String() {thisFile, Layer, hash})
                Next thisFile
            End If
        End Sub

        Private Sub UpdateWebData(ByVal FolderPath As String, ByVal IncludeHashsum As Boolean, ByVal ScreenInfo As DataSet, ByVal Layer As String)
            Dim hash As String = ""

            If Directory.Exists(FolderPath) Then
                For Each file In Directory.GetFiles(FolderPath, "*.dll")
                    'Here we are not loading the xml but including the hash sum for it
                    If (IncludeHashsum) Then
                        hash = GetHashsum(Path.ChangeExtension(file, "dll"))
                    End If

                    file = Path.GetFileNameWithoutExtension(file)
                    'For multiple screen
                    ScreenInfo.Tables(0).Rows.Add(New String() {file, Layer, hash})
                Next file
            End If
        End Sub

        ''' <summary>
        ''' Get the Hashsum for the file name specified.
        ''' </summary>
        ''' <param name="FileName"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function GetHashsum(FileName As String) As String
            If File.Exists(FileName) Then
                Dim contentAsBytes As Byte()
                Dim hashResult As Byte()

                'read the bytes from the file
                contentAsBytes = IO.File.ReadAllBytes(FileName)

                'hash the bytes from the file
                Dim md5 = New System.Security.Cryptography.MD5CryptoServiceProvider()
                hashResult = md5.ComputeHash(contentAsBytes)

                'convert the resulting byte[] to hex
                Return BitConverter.ToString(hashResult)
            Else
                'if no file, no hash
                Return ""
            End If
        End Function

        ''' <summary>
        ''' GetNewDataset
        ''' Generate the table structure for ScreenInfo DataTable with corresponding dataset.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function GetNewDataset() As DataSet
            Dim ScreenInfoTable As DataTable = New DataTable("SCREENINFO")
            Dim dsScreenInfo As DataSet = New DataSet()

            ScreenInfoTable.Columns.Add("SCREENNAME")
            ScreenInfoTable.Columns.Add("LAYER")
            ScreenInfoTable.Columns.Add("HASHSUM")

            dsScreenInfo.Tables.Add(ScreenInfoTable)

            Return dsScreenInfo
        End Function
    End Class
End Namespace
