Imports System.IO

Imports CALNENIX.Server.ResourceStorage.ResourceDefinition
Imports CALNENIX.Server.ResourceStorage.FileSystemStorage
Imports CALNENIX.Shared.Algorithms

Namespace Server.ResourceStorage.FileSystemStorage
''' <summary>
''' Basic implementation of resource discovery strategy, which uses the folder structure with snapshots.
'''             ROOT
'''               |
'''               |----- Snapshot_1
'''               |            |---- Resource_1
'''               |            |---- Resource_2
'''               |            |---- Resource_3
'''               |
'''               |----- Snapshot_2
'''               |            |---- Resource_1
'''               |            |---- Resource_2
'''               |            |---- Resource_3
'''               |
'''               |----- Snapshot_3
'''                            |---- Resource_1
'''                            |---- Resource_2
'''                            |---- Resource_3
'''               
''' </summary>
Public Class BasicMilerelResourceDiscoveryStrategy
  Implements CALNENIX.Server.ResourceStorage.ResourceDefinition.IResourceDiscoveryStrategy

  Private _StorageRootFolder As String
  Private _CleanGet As Boolean

  Public Sub New(storageRootFolder As String)
    Me.New(storageRootFolder, False)
  End Sub

  Public Sub New(storageRootFolder As String, CleanGet As Boolean)
    Me._StorageRootFolder = storageRootFolder
    Me._CleanGet = CleanGet
  End Sub

  ''' <summary>
  ''' Gets or sets the physical path to the storage root folder on the local file system.
  ''' <b>Note:</b> This base path will be used to find the resources within it.
  ''' </summary>
  Public Property StorageRootFolder() As String Implements IResourceDiscoveryStrategy.StorageRootFolder
    Get
      Return Me._StorageRootFolder
    End Get
    Set(value As String)
      Me._StorageRootFolder = value
    End Set
  End Property
  ''' <summary>
  ''' Определяет, будет ли метод ListMismatchingAlwaysDeliveredResources весьма критично проверять
  ''' файлы-кандидаты к загрузке на предмет различия контрольных сумм (hashsum'ов) требуемого и имеющегося файлов.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property CleanGet() As Boolean Implements IResourceDiscoveryStrategy.CleanGet
    Get
      Return _CleanGet
    End Get
    Set(value As Boolean)
      _CleanGet = value
    End Set
  End Property

  Private Sub AddResource(ByVal resourceDescriptor As IResourceDescriptor, ByVal detectedResources As IDictionary(Of String, IResourceDescriptor))
    detectedResources(resourceDescriptor.FullRelativeUri) = resourceDescriptor
  End Sub

  ''' <summary>
  ''' List Always delivered resources based on the folder structure.
  ''' </summary>
  ''' <param name="snapshotDescriptor"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Function ScanForAlwaysDeliveredResources(snapshotDescriptor As SnapshotDescriptor) As IDictionary(Of String, IResourceDescriptor) Implements IResourceDiscoveryStrategy.ScanForAlwaysDeliveredResources
    Dim aDic = New Dictionary(Of String, IResourceDescriptor)
    Dim pathToSnapshot As String = Path.Combine(StorageRootFolder, snapshotDescriptor.FullRelativeUri)
    Dim bWasOnDemand As Boolean

    If Not Directory.Exists(pathToSnapshot) Then
      Return aDic
    End If
    For Each sFileName In Directory.GetFiles(pathToSnapshot)
      If sFileName.ToLowerInvariant.EndsWith(".dll") OrElse sFileName.ToLowerInvariant.EndsWith(".exe") OrElse sFileName.ToLowerInvariant.EndsWith(".exe.config") _
     OrElse sFileName.ToLowerInvariant.EndsWith(".jpg") OrElse sFileName.ToLowerInvariant.EndsWith(".lic") OrElse sFileName.ToLowerInvariant.EndsWith(".ruleapp") _
     OrElse sFileName.ToLowerInvariant.EndsWith(".rule") OrElse sFileName.ToLowerInvariant.EndsWith(".dat") Then
        AddResource(New SingleFileResourceDescriptor(sFileName, pathToSnapshot), aDic)
      End If
    Next

    AddAllResourcesFromFolder("FormsDesigner", pathToSnapshot, aDic)
    AddAllResourcesFromFolder("Graphics", pathToSnapshot, aDic)
    AddAllResourcesFromFolder("HTMLPages", pathToSnapshot, aDic)
    AddAllResourcesFromFolder("Resources", pathToSnapshot, aDic)
    AddAllResourcesFromFolder("Config", pathToSnapshot, aDic)
    AddAllResourcesFromFolder(Path.Combine("Config", "FormTemplates"), pathToSnapshot, aDic)
    AddAllResourcesFromFolder(Path.Combine("Config", "Themes"), pathToSnapshot, aDic)

    If Not ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("OnDemand.Enabled") Is Nothing Then
      If CBool(ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("OnDemand.Enabled")) = False Then
        bWasOnDemand = False
      Else
        bWasOnDemand = True
      End If
    Else
      bWasOnDemand = False
    End If

    If Not bWasOnDemand Then
      AddAllResourcesFromFolder(Path.Combine("Config", "Forms"), pathToSnapshot, aDic, "*.dll")
      AddAllResourcesFromFolder(Path.Combine("Config", "Forms"), pathToSnapshot, aDic, "*.ruleapp")
      AddAllResourcesFromFolder(Path.Combine("Config", "Forms", "Custom"), pathToSnapshot, aDic, "*.dll")
      AddAllResourcesFromFolder(Path.Combine("Config", "Forms", "Custom"), pathToSnapshot, aDic, "*.ruleapp")
    End If

    AddAllResourcesFromFolder(Path.Combine("Config", "Templates"), pathToSnapshot, aDic)
    Return aDic
  End Function

  Private Sub AddFileResourceIfExists(ByVal fileName As String, ByVal pathToSnapshot As String, ByVal detectedResources As Dictionary(Of String, IResourceDescriptor))
    Dim fileFullName As String = Path.Combine(pathToSnapshot, fileName)
    If File.Exists(fileFullName) Then
      AddResource(New SingleFileResourceDescriptor(fileFullName, pathToSnapshot), detectedResources)
    End If
  End Sub

  Private Sub AddAllResourcesFromFolder(ByVal folderName As String, ByVal pathToSnapshot As String, ByVal detectedResources As Dictionary(Of String, IResourceDescriptor), Optional ByVal SearchPatern As String = "")
    Dim folderPath As String = Path.Combine(pathToSnapshot, folderName)
    If Directory.Exists(folderPath) Then
      Dim resources() As String

      If String.IsNullOrEmpty(SearchPatern) Then
        resources = Directory.GetFiles(folderPath)
      Else
        resources = Directory.GetFiles(folderPath, SearchPatern)
      End If

      For Each resourceName As String In resources
        AddResource(New SingleFileResourceDescriptor(resourceName, pathToSnapshot), detectedResources)
      Next
    End If
  End Sub
  ''' <summary>
  ''' Купля пришедших на кастомизацию файлов ресурсов с уже имеющимися. Если файл(ресурс), список
  ''' которых пришел извне из другого места или из более ранней сработавшей обновы, уже был, а его содержимое совпадает с текущим состоянием
  ''' на этом клиенте, то обновлять его не надо, т.к. это приводит к отладочным проблемам. Обновление кода (ресурса) приводит к порче или уничтожению среды дизайна.
  ''' </summary>
  ''' <param name="snapshotDescriptor"></param>
  ''' <param name="requiredResources">Список файлов (ресурсов), требующих обновления</param>
  ''' <returns>Список файлов-ресурсов, подлежащих обновлению</returns>
  ''' <remarks></remarks>
  Public Function ListMismatchingAlwaysDeliveredResources(ByVal snapshotDescriptor As SnapshotDescriptor, requiredResources As IDictionary(Of String, IResourceDescriptor)) As System.Collections.Generic.IDictionary(Of String, IResourceDescriptor) Implements IResourceDiscoveryStrategy.ListMismatchingAlwaysDeliveredResources
    Dim aDic = New Dictionary(Of String, IResourceDescriptor)
    Dim currentResourceDescriptor As IResourceDescriptor

    Dim existingFilesList = CType(ScanForAlwaysDeliveredResources(snapshotDescriptor), Dictionary(Of String, IResourceDescriptor))

    For Each requiredResourceDescriptor In requiredResources.Values
      If requiredResourceDescriptor.GetType IsNot GetType(SingleFileResourceDescriptor) Then
        Throw New System.NotSupportedException(String.Format("This type of the resource is not supported by the current discovery strategy. Type: {0}", requiredResourceDescriptor.GetType.FullName))
      End If

      If Not existingFilesList.ContainsKey(requiredResourceDescriptor.FullRelativeUri) OrElse CleanGet Then
        AddResource(requiredResourceDescriptor, aDic)
      Else
        currentResourceDescriptor = existingFilesList.Item(requiredResourceDescriptor.FullRelativeUri)
        If Not GeneralUtilityFunctions.CompareByteBuffers(currentResourceDescriptor.Hashsum, requiredResourceDescriptor.Hashsum) Then
          AddResource(requiredResourceDescriptor, aDic)
          Continue For
        End If
      End If

    Next
    Return aDic
  End Function

  ''' <summary>
  ''' Reports the resource path on the local filesystem.        
  ''' </summary>
  ''' <param name="resourceDescriptor">File resource descriptor.</param>
  ''' <param name="snapshotDescriptor">Snapshot that defines the version of the resource and is used for scope search.</param>
  ''' <returns>Path to the resource according to given rules.</returns>
  ''' <remarks></remarks>
  Public Function GetResourcePath(snapshotDescriptor As SnapshotDescriptor, resourceDescriptor As IResourceDescriptor) As String Implements IResourceDiscoveryStrategy.GetResourcePath
    Return GeneralUtilityFunctions.CombinePaths(StorageRootFolder, snapshotDescriptor.FullRelativeUri, resourceDescriptor.FullRelativeUri)
  End Function

  ''' <summary>
  ''' Reports path to snapshot for specified resource
  ''' </summary>
  ''' <param name="snapshotDescriptor">Snapshot that defines the version of the resource and is used for scope search.</param>
  ''' <returns>Path to the resource according to given rules.</returns>
  ''' <remarks></remarks>
  Public Function GetPathToSnapshot(snapshotDescriptor As SnapshotDescriptor) As String Implements IResourceDiscoveryStrategy.GetPathToSnapshot
    Return Path.Combine(StorageRootFolder, snapshotDescriptor.FullRelativeUri)
  End Function


  ''' <summary>
  ''' Checks, whether the resource exists. For file resources (such as the current one) checks the file existance in folder specified by
  ''' <see>GetResourcePath method</see>.
  ''' </summary>
  ''' <param name="resourceDescriptor">File resource descriptor.</param>
  ''' <param name="snapshotDescriptor">Snapshot that defines the version of the resource and is used for scope search.</param>
  ''' <returns>Descriptor of the existing resource, if it was found and its hashsum differs from the given one. Otherwise - Nothing.</returns>
  ''' <remarks></remarks>
  Public Function ScanResource(snapshotDescriptor As SnapshotDescriptor, resourceDescriptor As IResourceDescriptor) As IResourceDescriptor Implements IResourceDiscoveryStrategy.ScanResource
    Dim resourcePath As String = Me.GetResourcePath(snapshotDescriptor, resourceDescriptor)
    Dim existingResourceDescriptor As IResourceDescriptor
    Dim pathToSnapshot As String
    If Not File.Exists(resourcePath) Then
      Return Nothing
    End If
    pathToSnapshot = Path.Combine(StorageRootFolder, snapshotDescriptor.FullRelativeUri)
    existingResourceDescriptor = New SingleFileResourceDescriptor(resourcePath, pathToSnapshot)
    If resourceDescriptor.Hashsum Is Nothing Then
      Return existingResourceDescriptor
    Else
      If GeneralUtilityFunctions.CompareByteBuffers(resourceDescriptor.Hashsum, existingResourceDescriptor.Hashsum) Then
        Return Nothing
      Else
        Return existingResourceDescriptor
      End If
    End If
  End Function
End Class
End Namespace
