' Locates configuration XML, forms and tools from an ordered list of sources (folders, files and
' embedded resources) and hands them out through type-specific loaders, caching results by type
' and name. A single shared Manager is reached through Instance, which reads app settings once and
' fixes the config folder and which default sources to include. The source list is built lazily on
' first use: sources queued before it exists come first, then the entry-assembly resource and
' default folder, then any items from the Settings "Sources" section. GetObject asks GetLoader for
' a loader wired with those sources and layers, then caches or clones the result according to
' CacheType. Screens have a separate lowercase-keyed cache, with web screens prefixed "pwf" and
' read from sources whose paths are rewritten to WebForms.
Imports System
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Data
Imports System.Collections
Imports System.Collections.Specialized
Imports System.Reflection
Imports System.Configuration
Imports CALNENIX.Exceptions
Imports CALNENIX.Enumerations
Imports CALNENIX.Enumerations.Configuration

Imports CALNENIX.Configuration

Namespace Configuration
''' <summary>
''' The CALNENIX.Configuration namespace provides the means for various resource objects to be located from varying reads files
''' including the XML files that comprise base settings and other configurable elements of the system.  This file delineates and
''' aids in the loading of system resources.
''' </summary>
''' <remarks>
''' Resources include:
''' Sources/URLs
''' Settings (in XML)
''' Forms
''' Tools
''' </remarks>
Public Class Manager
    Private Const OBJECT_NAME As String = "Calnenix.Core.Configuration.Manager"

    ''' <summary>
    ''' Folder used for the "Default" source; falls back to DEFAULT_CONFIG_FOLDER when app settings
    ''' leave it empty.
    ''' </summary>
    Private _ConfigFolder As String
    Private _IgnoreDefault As Boolean
    Private _IgnoreResources As Boolean

    Private Shared _Instance As Manager
    Private _Readers As ListDictionary
    Private _Loaders As ListDictionary
    Private _Sources As ArrayList
    ''' <summary>
    ''' Holds sources added before _Sources is built; the Sources getter copies them to the front of
    ''' the list.
    ''' </summary>
    Private _SourcesToAdd As New ArrayList
    Private _TypedSources As ListDictionary
    Private _CacheEnabled As Boolean = True
    ''' <summary>
    ''' Object cache keyed by MangleName, so the same name under two object types gives two separate
    ''' entries.
    ''' </summary>
    Private _CachedItems As Hashtable
    Private _Layers As ListDictionary
    Private _TypedLayers As ListDictionary
    ''' <summary>
    ''' Screen cache keyed by the lowercase screen name, with web screens stored under "pwf" plus
    ''' the name so the two kinds never collide.
    ''' </summary>
    Private _CachedScreens As Hashtable

    Public Shared Event ConfigurationEvent(ByVal sender As Object, ByVal e As ConfigurationManagerEventArgs)

    Public Shared DEFAULT_CONFIG_FOLDER As String = "Config"

    ''' <summary>
    ''' Shared flag, set at the start of Initialize, so Instance runs Initialize at most once after
    ''' the instance is created.
    ''' </summary>
    Private Shared _Initialized As Boolean = False

    Private Sub New(Optional ByVal Init As Boolean = True)
        If Init Then Initialize()
    End Sub

    Private Sub Initialize()
        ' The caches are created here rather than at the field declarations, so every cache method
        ' depends on Initialize having run first.
        _Initialized = True

        _CachedItems = New Hashtable
        _CachedScreens = New Hashtable

        Try

            ' Each setting below is applied only when present; a CBool failure on non-boolean text
            ' jumps to the Catch, leaving the remaining settings at their defaults.
            Dim appSettings As New AppSettingsReader()
            Dim lValue As String

            lValue = System.Configuration.ConfigurationManager.AppSettings.Get("ConfigFolder")
            If lValue IsNot Nothing Then
                _ConfigFolder = lValue
            End If

            lValue = System.Configuration.ConfigurationManager.AppSettings.Get("ConfigIgnoreDefault")
            If lValue IsNot Nothing Then
                _IgnoreDefault = CBool(lValue)
            End If

            lValue = System.Configuration.ConfigurationManager.AppSettings.Get("ConfigIgnoreResources")
            If lValue IsNot Nothing Then
                _IgnoreResources = CBool(lValue)
            End If

        Catch ex As Exception
            ' Nothing is needed here...
        End Try

        ' Whatever ConfigIgnoreResources said, the flag is True from here on, so the Sources
        ' getter never adds the entry-assembly resource source.
        _IgnoreResources = True

        If _ConfigFolder = Nothing OrElse _ConfigFolder.Length = 0 Then
            _ConfigFolder = DEFAULT_CONFIG_FOLDER
        End If

    End Sub

    ''' <summary>
    ''' Lazily creates the single Manager; the constructor is private, so this property is the only
    ''' way to obtain one.
    ''' </summary>
    Public Shared ReadOnly Property Instance() As Manager
        Get
            If _Instance Is Nothing Then
                _Instance = New Manager(True)
            End If

            If Not _Initialized Then
                _Instance.Initialize()
            End If

            Return _Instance
        End Get
    End Property

    Public Property Sources(Optional ByVal DebugXML As XmlDocument = Nothing) As ArrayList
        Get

            Dim sourcesSection As XmlElement
            Dim varTemp As Object
            Dim asmEntry As Assembly
            Dim src As XmlElement

            ' Built once; later calls return the same list until the setter replaces it, and
            ' setting Nothing makes the next read rebuild it.
            If _Sources Is Nothing Then
                _Sources = New ArrayList()

                Dim colSource As ArrayList = _SourcesToAdd

                ' Sources queued by AddSource before the list existed keep their order and come
                ' ahead of every built-in source.
                For Each varTemp In colSource
                    _Sources.Add(varTemp)
                Next

                If Not _IgnoreResources Then
                    asmEntry = Assembly.GetEntryAssembly()
                    If asmEntry IsNot Nothing Then
                        ' AddSource now sees a non-Nothing _Sources, so it appends through
                        ' Sources(), which returns at once without rebuilding.
                        AddSource(asmEntry.GetName().Name, "res://" & Assembly.GetEntryAssembly().Location, ConfigurationSourceType.EmbeddedResource)
                    End If
                End If

                If Not _IgnoreDefault Then
                    AddSource("Default", _ConfigFolder, ConfigurationSourceType.FileSystemFolder)
                End If

                ' Each Item may give Name, URI, Type and Layer; FileSystemFolder and Base are
                ' passed as the fallbacks used when Type or Layer cannot be converted.
                sourcesSection = CType(Settings.GetSection("Sources"), XmlElement)
                If Not sourcesSection Is Nothing Then
                    For Each src In sourcesSection.SelectNodes("Item")
                        AddSource(src.GetAttribute("Name"), src.GetAttribute("URI"), CType(TypeConverter.ToEnum(src.GetAttribute("Type"), GetType(ConfigurationSourceType), ConfigurationSourceType.FileSystemFolder), ConfigurationSourceType), CType(TypeConverter.ToEnum(src.GetAttribute("Layer"), GetType(ConfigurationLayerType), ConfigurationLayerType.Base), ConfigurationLayerType))
                    Next
                End If

            End If
            Return _Sources
        End Get
        Set(ByVal Value As ArrayList)
            _Sources = Value
        End Set
    End Property

    Public Property Layers() As ListDictionary
        Get
            Dim dynLayers As XmlElement
            Dim flNode As XmlElement

            ' Built once from the Settings "Layers" section: only Item elements whose Name
            ' attribute is "Layer" count, keyed by LayerName with Folder as the value. A repeated
            ' LayerName makes ListDictionary.Add throw.
            If _Layers Is Nothing Then
                _Layers = New ListDictionary
                dynLayers = CType(Settings.GetSection("Layers"), XmlElement)

                If Not dynLayers Is Nothing Then
                    For Each flNode In dynLayers.SelectNodes("Item[@Name='Layer']")
                        _Layers.Add(flNode.GetAttribute("LayerName"), flNode.GetAttribute("Folder"))
                    Next
                End If
            End If

            Return _Layers
        End Get
        Set(ByVal value As ListDictionary)
        End Set
    End Property

    ''' <summary>
    ''' Turns Name and Uri into a Source. A relative path is rewritten to an absolute one and passed
    ''' back through this method, so only absolute URIs are ever stored.
    ''' </summary>
    Public Sub AddSource(ByVal Name As String, ByVal Uri As String, Optional ByVal Type As ConfigurationSourceType = ConfigurationSourceType.FileSystemFolder, Optional ByVal Layer As ConfigurationLayerType = ConfigurationLayerType.Base)

        Dim lSource As New Source

        lSource.Layer = Layer

        ' If not an absolute URI, assume file system according to current directory...
        If Not System.Uri.TryCreate(Uri, UriKind.Absolute, lSource.URI) Then

            ' If they want a file, try to create a path with the supplied name and assume the user path
            ' should be on the local drive...

            If Type = ConfigurationSourceType.FileSystemFile AndAlso Path.GetDirectoryName(Uri).Length = 0 Then
                ' A bare file name such as "app.xml" has an empty directory part, so it resolves
                ' against the process's current directory, not the application folder.
                AddSource(Name, Path.GetFullPath(Uri), Type, Layer)
                Exit Sub

                ' If they want a file or folder but the path is relative...
            ElseIf (Type = ConfigurationSourceType.FileSystemFile OrElse Type = ConfigurationSourceType.FileSystemFolder) AndAlso Not Path.IsPathRooted(Uri) Then
                ' Relative files and folders resolve against the application base folder; for
                ' example, "Config" becomes the base folder joined with "Config", which is rooted
                ' and so parses as an absolute file URI on the recursive call.
                AddSource(Name, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Uri), Type, Layer)
                Exit Sub

            ElseIf Type = ConfigurationSourceType.EmbeddedResource AndAlso Not Path.IsPathRooted(Uri) Then
                ' NOTE: To load a resource, the proper format of the URI is: res://HOST[:PORT]/PATH/TO/RESOURCE
                ' When we build the URI, make the host the entry assembly which has the resources, then follow with
                ' config/etc/whatever...

                ' If the application folder is a UNC path (just disk drive prefixed, i.e. if running from a server) the file must
                ' start with file:// or else it gets recognized as a host name and is not loaded properly...

                If (New System.Uri(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Uri))).IsUnc Then
                    AddSource(Name, ("res://" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Uri)).Replace("\", "/"), Type, Layer)
                Else
                    AddSource(Name, "res://" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Uri), Type, Layer)
                End If
                Exit Sub
            Else
                ' Reached for any URI that is not absolute and matches none of the relative cases
                ' above, such as a rooted path that still fails to parse for a non-file type.
                Throw New ApplicationException(String.Format("In {0}.AddSource, URI Format is invalid: {1}", OBJECT_NAME, Uri))
            End If

        Else

            lSource.Name = Name

            If Type = ConfigurationSourceType.FileSystemFolder Then
                Dim temp As String = lSource.URI.Scheme

            Else
                lSource.Type = Type
            End If

            ' Before the list exists the source is queued, which keeps AddSource from triggering
            ' the full Sources build while that getter is itself running.
            If _Sources Is Nothing Then
                _SourcesToAdd.Add(lSource)
            Else
                Sources().Add(lSource)
            End If

        End If

    End Sub

    Private Function MangleName(ByVal Name As String, ByVal ItemType As ConfigurationObjectType) As String
        ' Example: ItemType Form and Name "Main" give the key "Form:Main".
        Return String.Format("{0}:{1}", ItemType.ToString(), Name)
    End Function

    ''' <summary>
    ''' Removes a single cached object so the next GetObject for it goes back to the loader; an
    ''' absent key is ignored.
    ''' </summary>
    Public Sub FlushObject(ByVal Name As String, ByVal ItemType As ConfigurationObjectType)
        Dim keyName As String

        keyName = MangleName(Name, ItemType)
        If _CachedItems.ContainsKey(keyName) Then
            _CachedItems.Remove(keyName)
        End If
    End Sub

    ''' <summary>
    ''' Serialises the element returned by GetObject into a UTF-8 MemoryStream rewound to the start;
    ''' when nothing is found the returned stream is empty. The Debug argument is not passed on.
    ''' </summary>
    Public Function GetObjectStream(ByVal Name As String, ByVal ItemType As ConfigurationObjectType, ByVal SkipCache As Boolean, Optional ByVal Debug As Boolean = False) As Stream
        Dim xml As XmlNode
        xml = GetObject(Name, ItemType, SkipCache, False)
        Dim ms As New MemoryStream
        If xml IsNot Nothing Then
            Dim sw As New StreamWriter(ms, System.Text.Encoding.UTF8)
            sw.Write(xml.OuterXml)
            ' The writer is flushed but not closed, because closing it would also close the
            ' MemoryStream being returned.
            sw.Flush()
            ms.Position = 0
        End If
        Return ms
    End Function

    ''' <summary>
    ''' Returns the element for Name and ItemType from the cache or from the matching loader. With
    ''' Debug set, a Debug element describing the request and whether it was a cache hit is appended
    ''' to the returned element.
    ''' </summary>
    Public Function GetObject(ByVal Name As String, ByVal ItemType As ConfigurationObjectType, ByVal SkipCache As Boolean, Optional ByVal Debug As Boolean = False) As XmlElement

        Dim doc As XmlDocument = Nothing
        Dim xml As XmlElement
        Dim keyName As String
        Dim loader As Loader
        Dim ex As Exception

        keyName = MangleName(Name, ItemType)
        If Debug Then
            doc = New XmlDocument()
            doc.AppendChild(doc.CreateElement("Debug"))
            With doc.DocumentElement
                .SetAttribute("Name", Name)
                .SetAttribute("Type", ItemType.ToString())
                .SetAttribute("MangledName", keyName)
                .SetAttribute("SkipCache", SkipCache.ToString())
            End With
        End If



        ' The Request event fires on every call; CacheMiss and Exception follow only on those
        ' paths.
        RaiseEvent ConfigurationEvent(Me, New ConfigurationManagerEventArgs(ConfigurationEventType.Request, Name, ItemType))

        ' SkipCache forces a fresh load even when a cached copy exists.
        If SkipCache OrElse Not _CachedItems.ContainsKey(keyName) Then
            If Debug Then
                doc.DocumentElement.SetAttribute("Cache", "Miss")
            End If

            RaiseEvent ConfigurationEvent(Me, New ConfigurationManagerEventArgs(ConfigurationEventType.CacheMiss, Name, ItemType))

            ' doc is Nothing unless Debug is set, so the loader and source lookup only receive a
            ' debug document in debug mode.
            loader = GetLoader(ItemType, doc)
            Try

                xml = CType(loader.Load(Name), XmlElement)
            Catch exc As Exception
                ' Listeners get the Exception event before the error is wrapped as a fatal
                ' CalnenixException carrying the mangled key.
                RaiseEvent ConfigurationEvent(Me, New ConfigurationManagerEventArgs(ConfigurationEventType.Exception, Name, ItemType, Nothing, loader, Nothing, Nothing, exc))
                Throw New CalnenixException("Error loading " & keyName, exc, CALNENIXExceptionSeverityLevel.Fatal)
            End Try

            ' A forced reload (SkipCache) never refreshes the cache, and a loader with caching off
            ' stores nothing.
            If Not xml Is Nothing AndAlso Not SkipCache AndAlso _CacheEnabled AndAlso loader.CacheEnabled Then
                ' The key is rechecked because Hashtable.Add throws on a duplicate key.
                If Not _CachedItems.ContainsKey(keyName) Then
                    If CacheType(ItemType) = ConfigurationCacheType.Actual Then
                        _CachedItems.Add(keyName, xml)
                    Else
                        ' Copy types store a clone, so the element returned to the caller can be
                        ' changed without touching the cached one.
                        _CachedItems.Add(keyName, xml.Clone())
                    End If
                End If
            End If
        Else
            If Debug Then doc.DocumentElement.SetAttribute("Cache", "Hit")

            xml = CType(_CachedItems(keyName), XmlElement)
            ' For Form items every hit hands out a fresh clone; other types return the cached
            ' element itself, shared by every caller.
            If CacheType(ItemType) = ConfigurationCacheType.Copy Then
                xml = CType(xml.Clone(), XmlElement)
            End If
        End If

        If Debug AndAlso xml IsNot Nothing Then
            ' An Actual-cached element is cloned before the debug node is attached, so the cached
            ' instance stays free of debug markup.
            If CacheType(ItemType) = ConfigurationCacheType.Actual Then
                xml = CType(xml.Clone(), XmlElement)
            End If
            ' ImportNode is needed because doc is a separate XmlDocument from the one owning xml.
            xml.AppendChild(xml.OwnerDocument.ImportNode(doc.DocumentElement, True))
        End If
        Return xml

    End Function

    ''' <summary>
    ''' Only screens loaded from an assembly are cached. Those come back as a new ScreenObject with
    ''' a cloned definition, while any other result is returned exactly as the loader produced it.
    ''' </summary>
    Public Function GetScreen(ByVal ScreenName As String, ByVal MustLoadFromAssembly As Boolean) As ScreenObject
        Dim loader As ScreenLoader
        Dim screenRet As ScreenObject

        If _CachedScreens.ContainsKey(ScreenName.ToLower()) Then
            screenRet = CType(_CachedScreens(ScreenName.ToLower()), ScreenObject)
        Else
            loader = New ScreenLoader
            loader.Sources = GetSources(ConfigurationObjectType.Form)
            ' Screen sources are the same list used for every object type; the Form argument does
            ' not narrow it.
            screenRet = loader.LoadScreen(ScreenName, FormType.WinForm, MustLoadFromAssembly)

            If screenRet IsNot Nothing AndAlso screenRet.IsLoadedFromAssembly Then
                _CachedScreens.Add(ScreenName.ToLower(), screenRet)
            End If
        End If

        If screenRet IsNot Nothing AndAlso screenRet.IsLoadedFromAssembly Then
            GetScreen = New ScreenObject()
            GetScreen.FormPath = screenRet.FormPath
            GetScreen.IsLoadedFromAssembly = True
            GetScreen.ScreenAssembly = screenRet.ScreenAssembly

            ' Be sure to return a copy of the screen so that clients don't hack the screen up and affect the
            ' base screen in the cache...
            GetScreen.ScreenDefinition = screenRet.ScreenDefinition.Clone()

        Else
            GetScreen = screenRet
        End If
    End Function

    Public Function GetWebScreen(ByVal ScreenName As String, ByVal MustLoadFromAssembly As Boolean) As ScreenObject
        Dim loader As ScreenLoader
        Dim screenRet As ScreenObject = Nothing

        If _CachedScreens.ContainsKey("pwf" & ScreenName.ToLower()) Then
            screenRet = CType(_CachedScreens("pwf" & ScreenName.ToLower()), ScreenObject)
        Else
            loader = New ScreenLoader
            ' Uses the rewritten WebForms sources; when there are none, the loader is skipped and
            ' the method returns Nothing.
            loader.Sources = GetWebSources(ConfigurationObjectType.Form)
            If Not loader.Sources Is Nothing AndAlso loader.Sources.Count > 0 Then
                screenRet = loader.LoadScreen(ScreenName, FormType.WebForm, MustLoadFromAssembly)

                If screenRet IsNot Nothing AndAlso screenRet.IsLoadedFromAssembly Then
                    _CachedScreens.Add("pwf" & ScreenName.ToLower(), screenRet)
                End If
            End If
        End If

        If screenRet IsNot Nothing AndAlso screenRet.IsLoadedFromAssembly Then
            GetWebScreen = New ScreenObject()
            GetWebScreen.FormPath = screenRet.FormPath
            GetWebScreen.IsLoadedFromAssembly = True
            GetWebScreen.ScreenAssembly = screenRet.ScreenAssembly
            ' Be sure to return a copy of the screen so that clients don't hack the screen up and affect the
            ' base screen in the cache...
            GetWebScreen.ScreenDefinition = screenRet.ScreenDefinition.Clone()

        Else
            GetWebScreen = screenRet
        End If
    End Function

    ''' <summary>
    ''' Lowercases the name to match how GetScreen stores it; web screens need ClearWebScreenCache
    ''' because of their "pwf" prefix.
    ''' </summary>
    Public Sub ClearScreenCache(ByVal ScreenName As String)
        If _CachedScreens.ContainsKey(ScreenName.ToLower()) Then
            _CachedScreens.Remove(ScreenName.ToLower())
        End If
    End Sub

    Public Sub ClearWebScreenCache(ByVal ScreenName As String)
        If _CachedScreens.ContainsKey("pwf" & ScreenName.ToLower()) Then
            _CachedScreens.Remove("pwf" & ScreenName.ToLower())
        End If
    End Sub

    ''' <summary>
    ''' Decides both how GetObject stores a loaded item and whether a cache hit is cloned: Copy only
    ''' for Form, Actual for every other type.
    ''' </summary>
    Public Function CacheType(ByVal ItemType As ConfigurationObjectType) As ConfigurationCacheType
        ' Forms tend to modify the document that is used for their form layout,
        'so this forces the form to use a copy of the XML rather than modifying
        'the XML in the cache.
        If ItemType = ConfigurationObjectType.Form Then
            CacheType = ConfigurationCacheType.Copy
        Else
            CacheType = ConfigurationCacheType.Actual
        End If


    End Function


    'Support old method calls for compatibility.
    Public Function GetObject(ByVal Name As String, ByVal ItemType As ConfigurationObjectType) As XmlNode
        ' Same as calling GetObject with caching on and no debug output.
        Return GetObject(Name, ItemType, False, False)
    End Function

    ''' <summary>
    ''' Saves through the type's loader. The cache is updated only when the key is already cached:
    ''' the old entry is dropped and the new XML put in its place when caching is on and xml is not
    ''' Nothing.
    ''' </summary>
    Public Function PutObject(ByVal Name As String, ByVal ItemType As ConfigurationObjectType, ByVal xml As XmlNode, Optional ByVal ClearReadOnly As Boolean = False) As Boolean
        Dim loader As Loader
        Dim keyName As String

        ' Builds the same key format as MangleName, so entries written here match those read by
        ' GetObject.
        keyName = String.Format("{0}:{1}", ItemType.ToString(), Name)
        If _CachedItems.ContainsKey(keyName) Then
            _CachedItems.Remove(keyName)

            ' Add back if they want it to come from cache
            If _CacheEnabled And Not xml Is Nothing Then
                _CachedItems.Add(keyName, xml)
            End If
        End If

        loader = GetLoader(ItemType)
        Return loader.Save(CType(xml, XmlElement), Name, ClearReadOnly)
    End Function

    ''' <summary>
    ''' Maps a source type to a new reader instance; any other type gives Nothing.
    ''' </summary>
    Public Function GetReader(ByVal Type As ConfigurationSourceType) As ReaderBase
        Select Case Type
            Case ConfigurationSourceType.FileSystemFolder : Return (New FolderReader)
            Case ConfigurationSourceType.FileSystemFile : Return (New FileReader)
            Case ConfigurationSourceType.EmbeddedResource : Return (New ResourceReader)
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds a new loader for each call, giving it layers (for every type except Settings), the
    ''' shared source list and the cache switch.
    ''' </summary>
    Public Function GetLoader(ByVal Type As ConfigurationObjectType, Optional ByVal DebugXml As XmlDocument = Nothing) As Loader
        Dim lLoader As Loader

        Select Case Type
            Case ConfigurationObjectType.Settings
                lLoader = New SettingsLoader
            Case ConfigurationObjectType.Form
                lLoader = New ScreenLoader
                lLoader.Layers = GetLayers(Type)
            Case ConfigurationObjectType.ToolsDesignMode
                lLoader = New ToolsLoader
                CType(lLoader, ToolsLoader).Mode = "design"
                lLoader.Layers = GetLayers(Type)
            Case ConfigurationObjectType.Tools
                lLoader = New ToolsLoader
                lLoader.Layers = GetLayers(Type)
            Case ConfigurationObjectType.Stylesheet
                lLoader = New StylesheetLoader
                lLoader.Layers = GetLayers(Type)
            Case Else
                lLoader = New Loader
                lLoader.Layers = GetLayers(Type)
        End Select

        lLoader.Sources = GetSources(Type, DebugXml)

        ' NOTE: Settings files load before the cache is initialized and have to be turned on manually here
        If Type = ConfigurationObjectType.Settings Then
            ' The Settings loader takes the manager's switch directly, as it cannot look up its
            ' own per-type setting through Settings.
            lLoader.CacheEnabled = _CacheEnabled
        Else
            ' Other types cache only when the manager cache is on and the setting
            ' "ConfigurationFramework.<type name>.CacheEnabled" is true.
            lLoader.CacheEnabled = _CacheEnabled AndAlso Settings.GetValue("ConfigurationFramework." & [Enum].Parse(GetType(ConfigurationObjectType), Type) & ".CacheEnabled", SettingsPropertyTypeEnum.Boolean)
        End If

        Return lLoader
    End Function

    Public Function GetLayers(ByVal Type As ConfigurationObjectType) As ListDictionary
        ' Every type gets the same layer dictionary; Type is not used.
        Return Layers()
    End Function

    Public Function GetSources(ByVal Type As ConfigurationObjectType, Optional ByVal DebugXML As XmlDocument = Nothing) As ArrayList
        ' Every type gets the same source list; Type is not used.
        Return Sources(DebugXML)
    End Function

    ''' <summary>
    ''' Returns copies of the sources with "Config/Forms" replaced by "Config/WebForms" in each URI,
    ''' so a path ending in Config/Forms/Main.xml becomes Config/WebForms/Main.xml. Paths without
    ''' that text are copied unchanged, and an empty or missing list gives Nothing.
    ''' </summary>
    Public Function GetWebSources(ByVal Type As ConfigurationObjectType, Optional ByVal DebugXML As XmlDocument = Nothing) As ArrayList
        Dim arSourcesTrans As ArrayList
        Dim arSources As ArrayList = GetSources(Type, DebugXML)

        If arSources Is Nothing OrElse arSources.Count = 0 Then
            Return Nothing
        End If

        'Since the web sources are artificial, it's safer to generate an entire copy of the definitions at this level
        arSourcesTrans = New ArrayList
        ' Iterating _Sources is the same list GetSources returned, since the Sources getter
        ' returns that field.
        For Each src As Source In _Sources
            Dim newSrc As New Source
            newSrc.Name = src.Name
            newSrc.Type = src.Type
            newSrc.Layer = src.Layer
            newSrc.URI = New Uri(src.URI.ToString.Replace("Config/Forms", "Config/WebForms"))
            arSourcesTrans.Add(newSrc)
        Next

        Return arSourcesTrans
    End Function

    ''' <summary>
    ''' Describes the manager's settings and sources as one ConfigurationManager XML element;
    ''' reading Sources may build the list if it does not exist yet.
    ''' </summary>
    Public Function ToXmlString() As String
        Dim sb As New StringBuilder()
        Dim sw As New StringWriter(sb)
        Dim writer As New XmlTextWriter(sw)

        With writer
            .WriteStartElement("ConfigurationManager")

            .WriteAttributeString("Cache", _CacheEnabled.ToString())
            .WriteAttributeString("ConfigFolder", _ConfigFolder)
            .WriteAttributeString("IgnoreDefault", _IgnoreDefault.ToString())
            .WriteAttributeString("IgnoreResources", _IgnoreResources.ToString())

            ' Instance is the same object as Me whenever this Manager was obtained through
            ' Instance, since the constructor is private.
            Dim cm As Manager = Manager.Instance
            .WriteStartElement("Sources")

            For Each src As Source In cm.Sources()
                .WriteStartElement("Source")
                .WriteAttributeString("Name", src.Name)
                .WriteAttributeString("Type", src.Type.ToString())
                .WriteAttributeString("URI", src.URI.ToString())
                .WriteEndElement()
            Next

            .WriteEndElement()

            .Close()
        End With

        sw.Close()
        Return sb.ToString()
    End Function


    ''' <summary>
    ''' Finds the source named by the Designer section's Source attribute, or "Forms" when it is
    ''' absent, preferring one on the requested layer.
    ''' </summary>
    Public Function GetDevelopmentSource(Optional ByVal Layer As ConfigurationLayerType = ConfigurationLayerType.Base) As Source
        Dim lDev As XmlElement
        Dim dsrSession As Source = Nothing
        Dim dsrLayer As Source = Nothing
        Dim sSource As String = String.Empty

        lDev = CType(Settings.GetSection("Designer"), XmlElement)
        If Not lDev Is Nothing Then
            sSource = lDev.GetAttribute("Source")
        End If

        If sSource = "" Then
            sSource = "Forms"
        End If

        ' Scanning from the end favours sources added later; dsrSession keeps the last source with
        ' the matching name, in case none matches the layer. For example, two "Forms" sources both
        ' on Base return the later one.
        For inxSource As Integer = Sources().Count - 1 To 0 Step -1
            If String.Compare(CType(Sources()(inxSource), Source).Name, sSource, True) = 0 Then
                If dsrSession Is Nothing Then
                    dsrSession = CType(Sources()(inxSource), Source)
                End If

                If CType(Sources()(inxSource), Source).Layer = Layer Then
                    dsrLayer = CType(Sources()(inxSource), Source)
                    Exit For
                End If
            End If
        Next

        If dsrLayer Is Nothing Then
            dsrLayer = dsrSession
        End If

        Return dsrLayer
    End Function

    ''' <summary>
    ''' Returns the last-added source whose name equals DEFAULT_CONFIG_FOLDER, compared
    ''' case-insensitively, or Nothing when none has that name.
    ''' </summary>
    Public Function GetConfigurationSource() As Source
        Dim dsrSession As Source = Nothing

        For inxSource As Integer = Sources().Count - 1 To 0 Step -1
            If String.Compare(CType(Sources()(inxSource), Source).Name, DEFAULT_CONFIG_FOLDER, True) = 0 Then
                If dsrSession Is Nothing Then
                    dsrSession = CType(Sources()(inxSource), Source)
                    Exit For
                End If
            End If
        Next

        Return dsrSession
    End Function

    Public ReadOnly Property DesignEnvironment() As DesignEnvironment
        Get
            ' Reads "Designer.Default.Environment" case-insensitively; any value other than
            ' customdevelopment or webserver gives BaseDevelopment.
            Dim lenvironment As String = Settings.GetValue("Designer.Default.Environment", SettingsPropertyTypeEnum.String).ToString().ToLower()

            If lenvironment = "customdevelopment" Then
                Return DesignEnvironment.CustomDevelopment
            ElseIf lenvironment = "webserver" Then
                Return DesignEnvironment.WebServer
            Else
                Return DesignEnvironment.BaseDevelopment
            End If
        End Get
    End Property


End Class
End Namespace
