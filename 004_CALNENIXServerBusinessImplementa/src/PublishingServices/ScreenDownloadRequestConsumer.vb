' Returns the stored contents of a published screen for the calling seat. ProcessSync sends WebDll
' requests to ProcessSyncWebDll, which reads one .DLL. Every other source goes to
' ProcessSyncWinWeb, which reads the screen definition, task and rule-app files, and for Web also
' the CSS file. Files are looked up under the AutoUpdater.StorageRootFolder setting plus the
' seat's relative URI, through GetFilePath (Forms folders) or GetWebFilePath (WebForms folders),
' each trying Custom before the base folder. FindFileIgnoringCase does each folder lookup, and any
' failure is rethrown as an IOOperationException naming the screen.
Imports System.IO
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Diagnostics
Imports CALNENIX.Enumerations
Imports CALNENIX.Enumerations.Configuration
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Server.BusinessMessages.PublishingServices
Imports CALNENIX.Server.BusinessMessages.FileUploadDownload
Imports CALNENIX.Server.Implementation
Imports CALNENIX.Server.Implementation.InstallationDatabase


Namespace PublishingServices
    Public Class ScreenDownloadRequestConsumer
        Implements ISynchronousMessageProcessor

#Region "Methods"

#Region "ISynchronousMessageProcessor Members"

        Public Function ProcessSync(ByVal message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
            ' CType throws InvalidCastException for a message that is not a ScreenDownloadRequest,
            ' before either branch runs.
            If CType(message, ScreenDownloadRequest).PublishingSource = PublishingSourceType.WebDll Then
                Return Me.ProcessSyncWebDll(message)
            Else
                Return Me.ProcessSyncWinWeb(message)
            End If
        End Function

#End Region

        ' Download screen definition files from the storage folder

        Private Function ProcessSyncWinWeb(ByVal message As IMessage) As IMessage
            Dim objScreenDownloadRequest As ScreenDownloadRequest = DirectCast(message, ScreenDownloadRequest)

            Dim screenDefinitionFilePath As String
            Dim strScreenRootFolderPath As String = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("AutoUpdater.StorageRootFolder")
            Dim strFullRelativePath As String = InstallationInfoHelper.GetFullRelativeUri(ServerUtilityFunctions.FetchSeatInformationFromMessage(CType(objScreenDownloadRequest, IMessage)))

            Dim ResponseMessage As New ScreenDownloadResponse
            Dim taskDefinitionFilePath As String = String.Empty
            Dim dscrFilePath As String = String.Empty
            Dim cssDefinitionFilePath As String = String.Empty

            Try
                ' The layer starts as Base, and only the screen definition's location can switch
                ' it to Custom; task, rule or CSS files found in Custom do not change it.
                ResponseMessage.ConfigurationLayerType = ConfigurationLayerType.Base
                ' Web searches Config/WebForms and also fetches CSS; other sources search
                ' Config/Forms and never set CssDefinition. For example, ScreenName "Orders"
                ' becomes Orders.XML, Orders.TASKS, Orders.CSS and Orders.RULEAPP.
                ' Path.ChangeExtension replaces an extension already present, so "Orders.xml" also
                ' yields Orders.XML.
                If objScreenDownloadRequest.PublishingSource = PublishingSourceType.Web Then
                    screenDefinitionFilePath = GetWebFilePath(Path.Combine(strScreenRootFolderPath, strFullRelativePath), Path.ChangeExtension(objScreenDownloadRequest.ScreenName, "XML"))
                    taskDefinitionFilePath = GetWebFilePath(Path.Combine(strScreenRootFolderPath, strFullRelativePath), Path.ChangeExtension(objScreenDownloadRequest.ScreenName, "TASKS"))
                    cssDefinitionFilePath = GetWebFilePath(Path.Combine(strScreenRootFolderPath, strFullRelativePath), Path.ChangeExtension(objScreenDownloadRequest.ScreenName, "CSS"))
                    dscrFilePath = GetWebFilePath(Path.Combine(strScreenRootFolderPath, strFullRelativePath), Path.ChangeExtension(objScreenDownloadRequest.ScreenName, "RULEAPP"))
                Else
                    screenDefinitionFilePath = Me.GetFilePath(Path.Combine(strScreenRootFolderPath, strFullRelativePath), Path.ChangeExtension(objScreenDownloadRequest.ScreenName, "XML"))
                    taskDefinitionFilePath = Me.GetFilePath(Path.Combine(strScreenRootFolderPath, strFullRelativePath), Path.ChangeExtension(objScreenDownloadRequest.ScreenName, "TASKS"))
                    dscrFilePath = Me.GetFilePath(Path.Combine(strScreenRootFolderPath, strFullRelativePath), Path.ChangeExtension(objScreenDownloadRequest.ScreenName, "RULEAPP"))
                End If

                ' An empty path means the file is in neither folder; the matching response
                ' property is then left unset instead of raising an error.
                If screenDefinitionFilePath.Length > 0 Then
                    ResponseMessage.ScreenDefinition = File.ReadAllBytes(screenDefinitionFilePath)
                    ' For example, R/U/Config/Forms/Custom/Orders.XML contains the
                    ' separator-wrapped Custom segment, so the response is marked Custom, while
                    ' R/U/Config/Forms/Orders.XML keeps Base.
                    If screenDefinitionFilePath.Contains(Path.DirectorySeparatorChar & "Custom" & Path.DirectorySeparatorChar) Then
                        ResponseMessage.ConfigurationLayerType = ConfigurationLayerType.Custom
                    End If
                End If

                If taskDefinitionFilePath.Length > 0 Then
                    ResponseMessage.TaskDefinition = File.ReadAllBytes(taskDefinitionFilePath)
                End If

                If dscrFilePath.Length > 0 Then
                    ResponseMessage.WorkflowRuleApp = File.ReadAllBytes(dscrFilePath)
                End If

                If cssDefinitionFilePath.Length > 0 Then
                    ResponseMessage.CssDefinition = File.ReadAllBytes(cssDefinitionFilePath)
                End If
            Catch ex As Exception
                ' Every failure is wrapped here, including the UnauthorizedAccessException from
                ' FindFileIgnoringCase and read errors, and the original is kept as the inner
                ' exception.
                Dim strErrorMessage As String = String.Format("An error occurred while Downloading {0}: {1}", objScreenDownloadRequest.ScreenName, ex.Message)
                Throw New IOOperationException(strErrorMessage, ex)
            End Try

            Return ResponseMessage
        End Function

        ''' <summary>
        ''' Searches only the WebForms folders. When no DLL is found, DllContent stays unset and the
        ''' response is still returned.
        ''' </summary>
        Private Function ProcessSyncWebDll(ByVal message As IMessage) As IMessage
            Dim objScreenDownloadRequest As ScreenDownloadRequest = DirectCast(message, ScreenDownloadRequest)
            Dim strScreenRootFolderPath As String = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("AutoUpdater.StorageRootFolder")
            Dim strFullRelativePath As String = InstallationInfoHelper.GetFullRelativeUri(ServerUtilityFunctions.FetchSeatInformationFromMessage(CType(objScreenDownloadRequest, IMessage)))
            Dim ResponseMessage As New ScreenDownloadWebDllResponse
            Try
                Dim dllcontent As String = Me.GetWebFilePath(Path.Combine(strScreenRootFolderPath, strFullRelativePath), Path.ChangeExtension(objScreenDownloadRequest.ScreenName, "DLL"))
                If dllcontent.Length > 0 Then
                    ResponseMessage.DllContent = File.ReadAllBytes(dllcontent)
                End If

            Catch ex As Exception
                Dim strErrorMessage As String = String.Format("An error occurred while Downloading {0}: {1}", objScreenDownloadRequest.ScreenName, ex.Message)
                Throw New IOOperationException(strErrorMessage, ex)
            End Try

            Return ResponseMessage
        End Function

        ''' <summary>
        ''' Trying Custom first lets a file in Config/Forms/Custom shadow the same name in
        ''' Config/Forms. String.Empty means neither folder has the file, which callers test by
        ''' length.
        ''' </summary>
        Private Function GetFilePath(ByVal RootPath As String, ByVal FileName As String) As String
            Dim ListRootPath As String

            ListRootPath = FindFileIgnoringCase(Path.Combine(RootPath, "Config", "Forms", "Custom"), FileName)
            If File.Exists(ListRootPath) Then Return ListRootPath

            ListRootPath = FindFileIgnoringCase(Path.Combine(RootPath, "Config", "Forms"), FileName)
            If File.Exists(ListRootPath) Then Return ListRootPath

            Return String.Empty
        End Function

        ''' <summary>
        ''' Mirrors GetFilePath under Config/WebForms, with the same Custom-first precedence and the
        ''' same String.Empty result when nothing is found.
        ''' </summary>
        Private Function GetWebFilePath(ByVal RootPath As String, ByVal FileName As String) As String
            Dim listRootPath As String

            listRootPath = FindFileIgnoringCase(Path.Combine(RootPath, "Config", "WebForms", "Custom"), FileName)
            If File.Exists(listRootPath) Then
                Return listRootPath
            End If

            listRootPath = FindFileIgnoringCase(Path.Combine(RootPath, "Config", "WebForms"), FileName)
            If File.Exists(listRootPath) Then
                Return listRootPath
            End If

            Return String.Empty
        End Function

        ''' <summary>
        ''' The extension asked for (XML, DLL...) may differ in case from the stored file's on a case-sensitive file system;
        ''' a name that leads out of the folder is refused
        ''' </summary>
        Private Shared Function FindFileIgnoringCase(ByVal Folder As String, ByVal FileName As String) As String
            Dim candidate As String = Path.Combine(Folder, FileName)
            ' The check runs before any disk access, so a refused name throws even when the folder
            ' does not exist.
            If Not ScreenUploadRequestConsumer.IsInsideFolder(Folder, candidate) Then
                Throw New UnauthorizedAccessException(String.Format("The screen name {0} does not resolve to a location inside the screen folder.", FileName))
            End If
            ' An exact-case match returns without listing the folder, and a missing folder skips
            ' the scan.
            If Not File.Exists(candidate) AndAlso Directory.Exists(Folder) Then
                For Each existing As String In Directory.GetFiles(Folder)
                    ' The first case-insensitive match wins; if stored names differ only in case,
                    ' which one is returned follows Directory.GetFiles order.
                    If String.Equals(Path.GetFileName(existing), FileName, StringComparison.OrdinalIgnoreCase) Then Return existing
                Next
            End If
            ' With no match, the non-existent candidate comes back, so the caller's File.Exists
            ' test fails and it moves to the next folder or returns String.Empty.
            Return candidate
        End Function

#End Region

    End Class
End Namespace
