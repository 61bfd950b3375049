' Writes an uploaded screen's content to a file under the storage folder of the caller's
' installation. ProcessSync builds the target path from the configured root, the installation's
' relative URI, a subfolder chosen by publishing source, and the screen name. It then checks the
' path with IsInsideFolder, writes an audit entry and writes the file under a lock. Any failure is
' rethrown as IOOperationException.
Imports System.IO
Imports CALNENIX.Messaging
Imports CALNENIX.Server.BusinessMessages.PublishingServices
Imports CALNENIX.Server.Implementation
Imports CALNENIX.Server.BusinessMessages.FileUploadDownload

Namespace PublishingServices
    Public Class ScreenUploadRequestConsumer
        Implements ISynchronousMessageProcessor

        ''' <summary>
        ''' Serializes directory creation and file writes for every request handled by this consumer
        ''' instance; separate instances do not share it.
        ''' </summary>
        Private _ScreenUploadLock As New Object()

        ''' <summary>
        ''' Processes the synchronous.
        ''' </summary>
        ''' <param name="message">The message.</param>
        ''' <returns></returns>
        Public Function ProcessSync(message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
            Dim uploadRequest As ScreenUploadRequest
            Dim uploadResponse As ScreenUploadResponse

            uploadRequest = DirectCast(message, ScreenUploadRequest)
            uploadResponse = New ScreenUploadResponse

            Dim sourceRoot As String =
               ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue(
                  "AutoUpdater.StorageRootFolder")
            Dim installName = InstallationDatabase.InstallationInfoHelper.GetFullRelativeUri(
                  ServerUtilityFunctions.FetchSeatInformationFromMessage(message))
            Dim targetFolder As String = String.Empty

            Try
                targetFolder = Path.Combine(sourceRoot, installName)

                ' LayoutDesigner goes to Config\WebForms\Custom and Other gets no subfolder; every
                ' other source goes to Config\Forms\Custom.
                If uploadRequest.PublishingSource = PublishingSourceType.LayoutDesigner Then
                    targetFolder = Path.Combine(targetFolder, "Config", "WebForms", "Custom")
                ElseIf uploadRequest.PublishingSource <> PublishingSourceType.Other Then
                    targetFolder = Path.Combine(targetFolder, "Config", "Forms", "Custom")
                End If

                Dim screenFolder As String = targetFolder

                ' ChangeExtension replaces any extension in the screen name, so "Orders.old" with
                ' a FileType whose text is Xml becomes "Orders.Xml".
                targetFolder = Path.Combine(targetFolder,
                                            Path.ChangeExtension(uploadRequest.ScreenName,
                                                                 uploadRequest.FileType.ToString()))

                ' Checked after combining because Path.Combine returns a rooted screen name
                ' unchanged, and ".." segments could also climb out of screenFolder.
                If Not IsInsideFolder(screenFolder, targetFolder) Then
                    Throw New UnauthorizedAccessException(
                        String.Format("The screen name {0} does not resolve to a location inside the screen folder.",
                                      uploadRequest.ScreenName))
                End If

                ' Logged only once the path passes the check and before writing; a token of
                ' another type fails the cast and is wrapped below.
                PADSSAuditLogging.PADSSAuditLoggingService.LogPublishScreenEvent(
                    DirectCast(uploadRequest.NetworkAccessToken, Security.Network.IMilerelUserToken).SeatInformation,
                    uploadRequest.ScreenName)

                'simple synch operation to prevent file race on the target file
                SyncLock _ScreenUploadLock
                    'create path for file if needed
                    Directory.CreateDirectory(Path.GetDirectoryName(targetFolder))
                    'open file handle from target location
                    Using handle As New FileStream(targetFolder, FileMode.Create, FileAccess.Write, FileShare.None)
                        'write file content into it
                        handle.Write(uploadRequest.Content, 0, uploadRequest.Content.Length)
                    End Using
                End SyncLock
            Catch e As Exception
                ' Every exception, including the path check and cast failures, ends up here with
                ' the original kept as the inner exception.
                Dim exceptionMessage As String = String.Format("An error occurred while uploading {0}: {1}", uploadRequest.ScreenName, e.Message)
                Throw New IOOperationException(exceptionMessage, e)
            End Try

            ' Returned empty and only when the write succeeded.
            Return uploadResponse
        End Function

        Friend Shared Function IsInsideFolder(baseFolder As String, candidate As String) As Boolean
            ' An empty base is treated as the current directory.
            Dim fullBase As String = Path.GetFullPath(If(String.IsNullOrEmpty(baseFolder), ".", baseFolder))
            ' The trailing separator stops "C:\a\Custom" from matching "C:\a\CustomX\file".
            If Not fullBase.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                fullBase &= Path.DirectorySeparatorChar
            End If
            Dim fullCandidate As String = Path.GetFullPath(candidate)
            ' Ordinal, case-insensitive prefix test on fully resolved paths.
            Return fullCandidate.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase)
        End Function
    End Class
End Namespace
