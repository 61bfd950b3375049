' Handles a request to download one screen by resolving the folder that holds it for the calling
' seat. ProcessSync returns Nothing when the request has no screen name. Otherwise
' SerializeAssembly calls GetOnDemandFilePath and wraps the resolved folder, the screen name and
' the client's local hash in an OnDemandScreenDownloadResponse. GetOnDemandFilePath refuses, with
' an UnauthorizedAccessException, a client sub-folder and screen name that lead outside the seat's
' storage folder.
Imports System.IO
Imports System.Security

Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Diagnostics
Imports CALNENIX.Enumerations
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.BusinessImplementation.OnDemandDownloadServices
Imports CALNENIX.Server.BusinessMessages.OnDemandScreens
Imports CALNENIX.Server.Implementation

<Serializable>
Public Class OnDemandScreenDownloadRequestConsumer
	Implements ISynchronousMessageProcessor

#Region "ISynchronousMessageProcessor Members"
    Public Function ProcessSync(ByVal message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
        ' DirectCast throws InvalidCastException for any other message type, so only
        ' OnDemandScreenDownloadRequest messages get past this line.
        Dim RequestedScreen As OnDemandScreenDownloadRequest = DirectCast(message, OnDemandScreenDownloadRequest)

        ' An empty or Nothing screen name yields no response at all, not an exception.
        If Not [String].IsNullOrEmpty(RequestedScreen.ScreenName) Then
            Return SerializeAssembly(message)
        Else
            Return Nothing
        End If

    End Function
#End Region

#Region "Private  Methods"
    Private Function SerializeAssembly(ByVal TheMessage As IMessage) As IMessage

        Dim RemoteMessage As IMessage = Nothing
        Dim strSeat As String
        Dim RelativePath As String
        Dim LocalFileHash As String

        If TypeOf TheMessage Is OnDemandScreenDownloadRequest Then
            Dim ScreenRequest As OnDemandScreenDownloadRequest = DirectCast(TheMessage, OnDemandScreenDownloadRequest)
            RelativePath = ScreenRequest.RelativePath
            LocalFileHash = ScreenRequest.LocalFileHash

            ' strSeat receives the resolved folder, not a file path; the screen name travels
            ' separately in the response.
            strSeat = GetOnDemandFilePath(ScreenRequest.SeatInformation, RelativePath, ScreenRequest.ScreenName)

            'Send the found file
            RemoteMessage = New OnDemandScreenDownloadResponse(strSeat, ScreenRequest.ScreenName, LocalFileHash)

        End If ' End TypeOf
        Return RemoteMessage

    End Function

    'GetOnDemandFilePath
    Protected Function GetOnDemandFilePath(ByVal TheSeat As SeatInformation, ByVal RelativePath As String, ByVal FileName As String) As String
        'Path Creation
        Dim strFullFilePath As String = String.Empty
        ' Path.Combine drops every earlier part when a later part is rooted, so a rooted
        ' sub-folder or screen name from the client would replace the storage root; the
        ' containment check below catches that.
        Dim strAutoUpdaterRootPath As String = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("AutoUpdater.StorageRootFolder")

        'Get Full Path
        Dim strFullRelativeUri As String = InstallationDatabase.InstallationInfoHelper.GetFullRelativeUri(TheSeat)
        'Build the Full Path
        strFullFilePath = Path.Combine(strAutoUpdaterRootPath, strFullRelativeUri)
        ' the client names the sub-folder with Windows separators (Config\Forms\Custom)
        strFullFilePath = Path.Combine(strFullFilePath, RelativePath.Replace("\"c, Path.DirectorySeparatorChar))
        ' the sub-folder and the screen name come from the client: the file they name stays inside the seat's storage folder
        If Not PublishingServices.ScreenUploadRequestConsumer.IsInsideFolder(Path.Combine(strAutoUpdaterRootPath, strFullRelativeUri), Path.Combine(strFullFilePath, FileName)) Then
            ' The exception leaves ProcessSync, and no response is built for a refused request.
            Throw New UnauthorizedAccessException(String.Format("The screen {0} in {1} does not resolve to a location inside the seat's storage folder.", FileName, RelativePath))
        End If

        ' Returns only the folder; FileName is used solely for the containment check.
        Return strFullFilePath

    End Function
#End Region

End Class
