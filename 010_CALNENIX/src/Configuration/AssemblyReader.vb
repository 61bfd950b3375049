' Finds a compiled screen assembly on disk, first refreshing it from the server in some
' configurations, then loads it and reads its embedded screen definition XML into a ScreenObject.
' Read builds the local path from the source URI plus the screen name with a .dll extension. It
' asks the server for a copy only when the application type is not "onsite", the Designer
' environment is not "webserver" and the source is named "forms". GetOnDemandAssembly sends the
' request with seat details taken from configuration, then writes the returned bytes, and any
' workflow rules as a .ruleapp file beside them, through DeSerializeAssembly. Read returns Nothing
' when no .dll exists after that step.
Imports System.IO
Imports CALNENIX.Server.BusinessMessages.OnDemandScreens
Imports CALNENIX.Enumerations.Configuration
Imports CALNENIX.Security.Network
Imports System.Security.Cryptography
Imports System.Reflection
Imports CALNENIX.Messaging.Delivery
Imports CALNENIX.Common
Imports System.Xml

Namespace Configuration
Public Class AssemblyReader

    Private Const C_MANIFEST_FILENAME As String = "versionmanifest.xml"

#Region " Public Methods "

    Public Function Read(ByVal Source As Source,
                         ByVal ScreenName As String) As ScreenObject

        Dim _bUseOnDemandScreens As Boolean
        Dim _bUseUServerScreens As Boolean = False
        Dim _subFolder As String

        Dim _ScreenObject As ScreenObject = Nothing

        Dim fullurl As New System.UriBuilder(Source.URI.ToString)
        Dim fullpath As String = System.IO.Path.Combine(fullurl.Uri.LocalPath, ScreenName & ".dll")

        _bUseOnDemandScreens = Settings.GetValue("Designer.Default.ApplicationType", SettingsPropertyTypeEnum.String).ToString.ToLower = "onsite"

        ' A missing Designer section, child node or Environment attribute throws here, and the
        ' catch leaves the flag False, so the download path is still considered.
        Try
            _bUseUServerScreens = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetSection("Designer").ChildNodes(0).Attributes("Environment").Value.ToLower = "webserver"
        Catch ex As Exception

        End Try

        If Not _bUseOnDemandScreens AndAlso Not _bUseUServerScreens AndAlso Source.Name.ToLower = "forms" Then
            ' This relative folder goes to the server with the request: the Base layer maps to
            ' Config\Forms, the Custom layer to Config\Forms\Custom, and any other layer to an
            ' empty path.
            Select Case Source.Layer
                Case ConfigurationLayerType.Base
                    _subFolder = Path.Combine("Config", "Forms")
                Case ConfigurationLayerType.Custom
                    _subFolder = Path.Combine("Config", "Forms", "Custom")
                Case Else
                    _subFolder = String.Empty
            End Select

            'If the file does not exist then we can just call GetOnDemandAssembly
            If Not File.Exists(fullpath) Then
                GetOnDemandAssembly(ScreenName, _subFolder, fullpath)
            Else
                ' With a hash of the existing file the server can compare copies, and if no
                ' assembly comes back the file on disk is kept as it is.
                GetOnDemandAssembly(ScreenName, _subFolder, CalculateLocalFileHash(fullpath), fullpath)
            End If

        End If

        ' This check covers both cases, when no download was attempted and when a download left no
        ' file, so a missing screen yields Nothing rather than an exception.
        If Not File.Exists(fullpath) Then
            Return _ScreenObject
        End If

        Dim screenAssembly As Assembly = Assembly.LoadFrom(fullpath)

        Dim xdoc As New XmlDocument
        ' The resource name must match exactly, and a present assembly without it throws instead
        ' of returning Nothing.
        Using manifestResource As Stream = screenAssembly.GetManifestResourceStream("SCREEN DEFINITION.XML")
            If manifestResource Is Nothing Then
                Throw New Exception("Could not load the XML from the resource (Resource Name: SCREEN DEFINITION.XML)")
            End If
            xdoc.Load(manifestResource)
        End Using
        ' FormPath is the folder that holds the .dll, not the file itself.
        _ScreenObject = New ScreenObject() With {
            .FormPath = System.IO.Path.GetDirectoryName(fullpath),
            .IsLoadedFromAssembly = True,
            .ScreenAssembly = screenAssembly,
            .ScreenDefinition = xdoc.DocumentElement
        }

        Return _ScreenObject

    End Function

#End Region


#Region " Protected Methods "

    ''' <summary>
    ''' Passing Nothing for the hash tells the server there is no local copy to compare against.
    ''' </summary>
    Protected Sub GetOnDemandAssembly(ByVal ScreenName As String, ByVal RelativePath As String, ByVal LocalFileName As String)
        GetOnDemandAssembly(ScreenName, RelativePath, Nothing, LocalFileName)

    End Sub


    Protected Function CalculateLocalFileHash(ByVal FileName As String) As String
        Dim fHash = New FileHash
        Return fHash.CalculateFileHash(FileName)
    End Function

    ''' <summary>
    ''' ProcessSync waits for the response. Workflow rules are written only when an assembly also
    ''' came back, and they go to the same path with the extension changed, so Policy.dll becomes
    ''' Policy.ruleapp.
    ''' </summary>
    Protected Sub GetOnDemandAssembly(ByVal ScreenName As String, ByVal RelativePath As String, ByVal LocalFileHash As String, ByVal LocalFileName As String)
        Dim screenRequest As New OnDemandScreenDownloadRequest(ScreenName, RelativePath, GetSeatInformation, LocalFileHash)

        Dim screenResponse As OnDemandScreenDownloadResponse = CALNENIX.Messaging.Delivery _
        .GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(screenRequest)

        If Not screenResponse.ScreenAssembly Is Nothing Then
            'Save this to the On-Demand Screen Templates

            DeSerializeAssembly(screenResponse.ScreenAssembly, ScreenName, RelativePath, screenResponse.ExpectedSize, LocalFileName)

            'Procure Workflow Rules
            LocalFileName = System.IO.Path.ChangeExtension(LocalFileName, "ruleapp")
            If Not screenResponse.WorkflowRules Is Nothing Then

                DeSerializeAssembly(screenResponse.WorkflowRules, ScreenName, RelativePath, screenResponse.ExpectedSize, LocalFileName)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each of the four seat fields is read from its own SeatInformation.* configuration key.
    ''' </summary>
    Protected Overloads Function GetSeatInformation() As SeatInformation
        Dim _seatInfo As New SeatInformation
        _seatInfo.AssociationName = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer _
        .ConfigurationSettings.GetValue("SeatInformation.AssociationName")
        _seatInfo.EnvironmentName = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer _
        .ConfigurationSettings.GetValue("SeatInformation.EnvironmentName")
        _seatInfo.VersionName = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer _
        .ConfigurationSettings.GetValue("SeatInformation.VersionName")
        _seatInfo.AppTypeName = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer _
        .ConfigurationSettings.GetValue("SeatInformation.AppTypeName")

        Return _seatInfo
    End Function

    ''' <summary>
    ''' Attributes are reset to Normal before the delete, because a read-only file could not be
    ''' deleted otherwise. I/O and access errors are caught, so Read goes on with whatever file is
    ''' left on disk, possibly none.
    ''' </summary>
    Protected Sub DeSerializeAssembly(ByVal Input As Byte(), ByVal ScreenName As String, ByVal FullURI As String, ByVal ExpectedSize As Int64, ByVal FileName As String)

        Try
            If File.Exists(FileName) Then
                File.SetAttributes(FileName, FileAttributes.Normal)
                File.Delete(FileName)
            End If

            If Not Directory.Exists(Path.GetDirectoryName(FileName)) Then Directory.CreateDirectory(Path.GetDirectoryName(FileName))

            File.WriteAllBytes(FileName, Input)

        Catch ioe As IOException

        Catch uae As UnauthorizedAccessException

        End Try

    End Sub

#End Region

End Class
End Namespace
