' Lists the form assemblies stored for a seat in one configuration layer, and registers that
' handler with the message dispatcher. ListOfFormsSetupStrategy.SetUp associates a
' ListOfFormsRequestConsumer with the full type name of FormFileListDownloadRequest. ProcessSync
' then hands each dispatched message to BuildFileList. GetListOfFiles maps the requested layer to
' a sub-folder, GetFormsFilePath places it under the seat's storage folder, and the response
' carries the base names of the .dll files found there.
Imports System.IO
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Diagnostics
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Enumerations.Configuration
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.BusinessMessages.OnDemandScreens
Imports CALNENIX.Server.Implementation

Namespace OnDemandDownloadServices

    ''' <summary>
    ''' Has no fields, so each call builds its response from what is on disk at that moment.
    ''' </summary>
    <Serializable>
    Public Class ListOfFormsRequestConsumer
        Implements ISynchronousMessageProcessor

#Region "ISyncrhonousMessage Processor Members"

        Public Function ProcessSync(ByVal message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
            Return Me.BuildFileList(message)
        End Function

#End Region

#Region "Methods"

        ''' <summary>
        ''' A message that is not a FormFileListDownloadRequest gets an empty
        ''' FormFileListDownloadResponse rather than Nothing, so both branches return a response
        ''' object.
        ''' </summary>
        Protected Function BuildFileList(ByVal RequestMessage As IMessage) As IMessage
            Dim ToReturnMessage As IMessage

            If TypeOf RequestMessage Is FormFileListDownloadRequest Then
                Dim Request As FormFileListDownloadRequest = DirectCast(RequestMessage, FormFileListDownloadRequest)
                ToReturnMessage = GetListOfFiles(Request.FileLocation, Request.SeatInformation)
            Else
                ToReturnMessage = New FormFileListDownloadResponse
            End If
            Return ToReturnMessage
        End Function

        ''' <summary>
        ''' Custom maps to Config/Forms/Custom, Base to Config/Forms, WebCustom to
        ''' Config/WebForms/Custom and WebBase to Config/WebForms. Any other layer value leaves
        ''' FilePath empty and gives an empty list.
        ''' </summary>
        Protected Function GetListOfFiles(ByVal FileLocation As ConfigurationLayerType, ByVal CurrentSeatInfo As SeatInformation) As Object
            Dim ToReturnResponse As New FormFileListDownloadResponse
            Dim FilePath As String = [String].Empty
            Dim FileSearch As String = [String].Empty

            Select Case FileLocation
                Case ConfigurationLayerType.Custom
                    FilePath = GetFormsFilePath(CurrentSeatInfo, Path.Combine("Config", "Forms", "Custom"))
                    FileSearch = "*.dll"
                Case ConfigurationLayerType.Base
                    FilePath = GetFormsFilePath(CurrentSeatInfo, Path.Combine("Config", "Forms"))
                    FileSearch = "*.dll"
                Case ConfigurationLayerType.WebCustom
                    FilePath = GetFormsFilePath(CurrentSeatInfo, Path.Combine("Config", "WebForms", "Custom"))
                    FileSearch = "*.dll"
                Case ConfigurationLayerType.WebBase
                    FilePath = GetFormsFilePath(CurrentSeatInfo, Path.Combine("Config", "WebForms"))
                    FileSearch = "*.dll"
            End Select

            ' A missing folder is not an error; the list just stays empty. For example, Base with
            ' Orders.dll and Lookup.dll in the folder gives "Orders" and "Lookup", in the order
            ' Directory.GetFiles returns them.
            If Not [String].IsNullOrEmpty(FilePath) AndAlso Directory.Exists(FilePath) Then
                Dim files As String() = Directory.GetFiles(FilePath, FileSearch)
                Dim s As String
                For Each s In files
                    ToReturnResponse.ListOfForms.Add(Path.GetFileNameWithoutExtension(s))
                Next
            End If

            Return ToReturnResponse
        End Function

        ''' <summary>
        ''' Joins the AutoUpdater.StorageRootFolder setting, the seat's relative URI and the fixed
        ''' sub-folder. For example, root R, URI U and Config/Forms give R/U/Config/Forms.
        ''' </summary>
        Protected Function GetFormsFilePath(ByVal TheSeat As SeatInformation, ByVal RelativePath As String) As String
            Dim strFullFilePath As String = [String].Empty
            Dim strAutoUpdaterRootPath As String = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("AutoUpdater.StorageRootFolder")

            Dim strFullRelativeUri As String = InstallationDatabase.InstallationInfoHelper.GetFullRelativeUri(TheSeat)
            'Build the FullPath
            strFullFilePath = Path.Combine(strAutoUpdaterRootPath, strFullRelativeUri)
            strFullFilePath = Path.Combine(strFullFilePath, RelativePath)

            Return strFullFilePath

        End Function

#End Region

    End Class
    <Serializable>
    Public Class ListOfFormsSetupStrategy
        Implements IEnvironmentSetupStrategy

#Region "IEnvironmentSetupStrategy Members"

        Public Sub SetUp() Implements IEnvironmentSetupStrategy.SetUp
            Dim IntegrationRequestConsumer As New ListOfFormsRequestConsumer

            ' The key is the request's full type name, so moving or renaming that message type
            ' changes which requests reach this consumer.
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(IntegrationRequestConsumer, GetType(FormFileListDownloadRequest).FullName)

        End Sub

#End Region

    End Class
End Namespace
