' Finds and creates collection classes by reflection over the loaded assemblies whose simple names
' start with CALNENIX.API, after loading matching DLLs from the application's base directory once.
' A lookup narrows the concrete classes to collection classes, either by namespace segment and
' name or by a contract. MostDerived then keeps the one class that no other candidate inherits
' from, and throws when none or several remain. The class list and a per-base-type cache of
' answers are shared state behind one lock, and both are dropped whenever any assembly loads.
' CacheLoader keeps filled collections keyed by type and filter values, and
' BusinessObjectFunctions builds collections for an organisation unit with the current user.
Imports System.Reflection
Imports CALNENIX.Enumerations

Namespace Core

    ''' <summary>
    ''' Finds the class of a collection: by its namespace (the last part of the class's namespace is
    ''' the NamespaceEnum name) and class name, or by a contract it implements. Of a class and the
    ''' classes inheriting it, the most derived is used, so a customisation takes the place of the
    ''' class it inherits. The CALNENIX.API assemblies loaded or lying beside the application are
    ''' searched.
    ''' </summary>
    Public NotInheritable Class CollectionRegistry

        ''' <summary>
        ''' Guards _ApiClasses, _MostDerivedClasses and _BaseDirectoryLoaded. These fields are read
        ''' and written only inside SyncLock on this object.
        ''' </summary>
        Private Shared ReadOnly _Lock As New Object
        ''' <summary>
        ''' Nothing before the first ApiClasses call and after every Reset. The next call rebuilds
        ''' it.
        ''' </summary>
        Private Shared _ApiClasses As List(Of Type)
        ''' <summary>
        ''' Caches the answer of MostDerived(BaseType) for each base type. Reset clears it so that a
        ''' subclass in a newly loaded assembly replaces the cached answer.
        ''' </summary>
        Private Shared ReadOnly _MostDerivedClasses As New Dictionary(Of Type, Type)
        ''' <summary>
        ''' Reset never clears this flag, so the base directory is scanned at most once.
        ''' </summary>
        Private Shared _BaseDirectoryLoaded As Boolean

        Private Sub New()
        End Sub

        Shared Sub New()
            ' Any assembly load drops the caches, including the loads that ApiClasses itself
            ' causes. Reset then runs on the thread that already holds _Lock, and SyncLock is
            ' re-entrant, so it does not block.
            AddHandler AppDomain.CurrentDomain.AssemblyLoad, Sub(sender, e) Reset()
        End Sub

        Private Shared Sub Reset()
            SyncLock _Lock
                _ApiClasses = Nothing
                _MostDerivedClasses.Clear()
            End SyncLock
        End Sub

        Public Shared Function GetCollectionType(ByVal NamespaceName As NamespaceEnum, ByVal CollectionName As String) As Type
            ' The class name is compared without regard to case. The namespace's last
            ' dot-separated segment must equal the enum name exactly: a class in A.B.Orders
            ' matches only when NamespaceName.ToString() is "Orders".
            Dim Candidates As List(Of Type) = CollectionTypes().FindAll(Function(t) String.Equals(t.Name, CollectionName, StringComparison.OrdinalIgnoreCase) AndAlso t.Namespace IsNot Nothing AndAlso t.Namespace.Split("."c).Last() = NamespaceName.ToString())
            Return MostDerived(Candidates, String.Format("{0}.{1}", NamespaceName, CollectionName))
        End Function

        Public Shared Function GetCollectionType(ByVal Contract As Type) As Type
            ' Contract may be an interface or a class. A base class and its customisation both
            ' match, and MostDerived keeps the subclass.
            Dim Candidates As List(Of Type) = CollectionTypes().FindAll(Function(t) Contract.IsAssignableFrom(t))
            Return MostDerived(Candidates, Contract.FullName)
        End Function

        Public Shared Function CreateCollection(ByVal NamespaceName As NamespaceEnum, ByVal CollectionName As String, ByVal Context As BusinessContext) As IBusinessObjectCollection
            ' Throws ArgumentException when no class or more than one class qualifies.
            Return Create(GetCollectionType(NamespaceName, CollectionName), Context)
        End Function

        Public Shared Function CreateCollection(ByVal Contract As Type, ByVal Context As BusinessContext) As IBusinessObjectCollection
            Return Create(GetCollectionType(Contract), Context)
        End Function

        Private Shared Function Create(ByVal CollectionType As Type, ByVal Context As BusinessContext) As IBusinessObjectCollection
            ' Passing True lets classes without a public parameterless constructor be created. The
            ' cast holds because CollectionTypes only returns BusinessObjectCollection types.
            Dim Collection As BusinessObjectCollection = DirectCast(Activator.CreateInstance(CollectionType, True), BusinessObjectCollection)
            ' When Context is Nothing, the context set by the constructor stays; CacheLoader
            ' relies on this.
            If Context IsNot Nothing Then Collection.BusinessContext = Context
            Return Collection
        End Function

        ''' <summary>
        ''' The class that takes the place of BaseType: the most derived of BaseType and the classes inheriting it.
        ''' </summary>
        Friend Shared Function MostDerived(ByVal BaseType As Type) As Type
            SyncLock _Lock
                Dim Found As Type = Nothing
                If Not _MostDerivedClasses.TryGetValue(BaseType, Found) Then
                    ' BaseType is added to the candidates, so it is the answer when no subclass is
                    ' loaded, even if it is abstract or outside the API assemblies. A throw leaves
                    ' nothing cached, so a failed lookup is retried on the next call.
                    Found = MostDerived(ApiClasses().FindAll(Function(t) t.IsSubclassOf(BaseType)).Concat({BaseType}).ToList(), BaseType.FullName)
                    _MostDerivedClasses(BaseType) = Found
                End If
                Return Found
            End SyncLock
        End Function

        Private Shared Function MostDerived(ByVal Candidates As List(Of Type), ByVal Wanted As String) As Type
            ' The leaves are the candidates that no other candidate derives from. For A, B
            ' inheriting A, and C inheriting B, only C is a leaf. For A with two sibling
            ' subclasses B1 and B2, both siblings are leaves.
            Dim Leaves As List(Of Type) = Candidates.FindAll(Function(t) Not Candidates.Any(Function(o) o IsNot t AndAlso o.IsSubclassOf(t)))
            ' An empty candidate list ends here with the "not found" message.
            If Leaves.Count = 0 Then Throw New ArgumentException(String.Format("No collection class is found for {0}.", Wanted))
            If Leaves.Count > 1 Then
                Throw New ArgumentException(String.Format("{0} is ambiguous: {1}.", Wanted, String.Join(", ", Leaves.Select(Function(t) t.FullName).ToArray())))
            End If
            Return Leaves(0)
        End Function

        Private Shared Function CollectionTypes() As List(Of Type)
            ' A concrete BusinessObjectCollection itself is also included, since a type is
            ' assignable to itself.
            Return ApiClasses().FindAll(Function(t) GetType(BusinessObjectCollection).IsAssignableFrom(t))
        End Function

        ''' <summary>
        ''' The classes of the CALNENIX.API assemblies loaded or lying beside the application.
        ''' </summary>
        Private Shared Function ApiClasses() As List(Of Type)
            SyncLock _Lock
                If Not _BaseDirectoryLoaded Then
                    ' The flag is set before the load runs, so the scan is attempted only once
                    ' even if it throws.
                    _BaseDirectoryLoaded = True
                    LoadBaseDirectoryAssemblies()
                End If
                ' This is checked after the load because the AssemblyLoad events it fires have
                ' already cleared _ApiClasses.
                If _ApiClasses Is Nothing Then
                    Dim Found As New List(Of Type)
                    For Each Loaded As Assembly In AppDomain.CurrentDomain.GetAssemblies()
                        ' This is a case-insensitive prefix test with no separator, so a name like
                        ' CALNENIX.APIExtra is also searched.
                        If Not Loaded.GetName().Name.StartsWith("CALNENIX.API", StringComparison.OrdinalIgnoreCase) Then Continue For
                        ' Only concrete classes are kept. An abstract base reaches MostDerived
                        ' only through the BaseType that it adds.
                        Found.AddRange(LoadableTypes(Loaded).Where(Function(t) t.IsClass AndAlso Not t.IsAbstract))
                    Next
                    _ApiClasses = Found
                End If
                Return _ApiClasses
            End SyncLock
        End Function

        Private Shared Sub LoadBaseDirectoryAssemblies()
            Dim Directory As String = AppDomain.CurrentDomain.BaseDirectory
            If String.IsNullOrEmpty(Directory) OrElse Not Global.System.IO.Directory.Exists(Directory) Then Return
            ' Files are skipped by comparing the file name without its extension to the simple
            ' names of loaded assemblies, not by reading the file's assembly name.
            Dim LoadedNames As New HashSet(Of String)(AppDomain.CurrentDomain.GetAssemblies().Select(Function(a) a.GetName().Name), StringComparer.OrdinalIgnoreCase)
            For Each File As String In Global.System.IO.Directory.GetFiles(Directory, "CALNENIX.API*.dll")
                If LoadedNames.Contains(Global.System.IO.Path.GetFileNameWithoutExtension(File)) Then Continue For
                Try
                    ' Loading by assembly name goes through normal binding rather than loading
                    ' from a path. Files that are not valid assemblies or fail to load are
                    ' skipped. Other exceptions propagate out of ApiClasses.
                    Assembly.Load(AssemblyName.GetAssemblyName(File))
                Catch ex As BadImageFormatException
                Catch ex As Global.System.IO.FileLoadException
                End Try
            Next
        End Sub

        Private Shared Function LoadableTypes(ByVal Source As Assembly) As IEnumerable(Of Type)
            Try
                Return Source.GetTypes()
            Catch ex As ReflectionTypeLoadException
                ' When some types cannot load, the ones that did load are still returned and the
                ' null slots are dropped.
                Return ex.Types.Where(Function(t) t IsNot Nothing)
            End Try
        End Function

    End Class

    ''' <summary>
    ''' Collections filled once per set of filter values and kept for the life of the application.
    ''' </summary>
    Public NotInheritable Class CacheLoader

        ''' <summary>
        ''' Maps a key made of type name and filter text to a filled collection. Entries are never
        ''' removed.
        ''' </summary>
        Private Shared ReadOnly _Cache As New Dictionary(Of String, IBusinessObjectCollection)

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The collection of the class implementing CollectionType, filled with the rows whose
        ''' properties equal the filter values.
        ''' </summary>
        Public Shared Function LoadBOCFromCache(ByVal CollectionType As Type, ByVal Filters() As CacheFilterItem) As IBusinessObjectCollection
            ' A null filter array is treated as no filters, which gives a key such as
            ' "X.Customers|".
            If Filters Is Nothing Then Filters = New CacheFilterItem() {}
            ' Filters (Status,"A") and (Year,2020) on X.Customers give
            ' "X.Customers|Status=A|Year=2020". Filter order is part of the key, so reordered
            ' filters fill a second collection. Values that format alike, such as 1 and "1", share
            ' an entry.
            Dim Key As String = CollectionType.FullName & "|" & String.Join("|", Filters.Select(Function(f) String.Format("{0}={1}", f.PropertyName, f.Value)).ToArray())
            ' The lock is held through Fill, so concurrent callers for one key get a single
            ' instance, and fills for different keys run one at a time.
            SyncLock _Cache
                Dim Cached As IBusinessObjectCollection = Nothing
                ' Every caller gets the same instance, so a change made by one caller is seen by
                ' all.
                If _Cache.TryGetValue(Key, Cached) Then Return Cached
                Dim Collection As IBusinessObjectCollection = CollectionRegistry.CreateCollection(CollectionType, Nothing)
                For Each Item As CacheFilterItem In Filters
                    Collection.Filter.Add(Item.PropertyName, Item.Value)
                Next
                ' If Fill throws, nothing is cached and the next call tries again.
                Collection.Fill()
                _Cache(Key) = Collection
                Return Collection
            End SyncLock
        End Function

    End Class

    ''' <summary>
    ''' An immutable property and value pair. The value's formatted text becomes part of
    ''' CacheLoader's key.
    ''' </summary>
    Public Class CacheFilterItem

        Private ReadOnly _PropertyName As String
        Private ReadOnly _Value As Object

        Public Sub New(ByVal PropertyName As String, ByVal Value As Object)
            _PropertyName = PropertyName
            _Value = Value
        End Sub

        Public ReadOnly Property PropertyName As String
            Get
                Return _PropertyName
            End Get
        End Property

        Public ReadOnly Property Value As Object
            Get
                Return _Value
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Collections for code that is no business object.
    ''' </summary>
    Public Module BusinessObjectFunctions

        ''' <summary>
        ''' The collection CollectionName of NamespaceName, working for the unit OrgId/OrgUnitId.
        ''' </summary>
        Public Function GetCollection(ByVal OrgId As String, ByVal OrgUnitId As String, ByVal NamespaceName As NamespaceEnum, ByVal CollectionName As String) As IBusinessObjectCollection
            ' Each call builds a new BusinessContext with the current App.Context user.
            Return CollectionRegistry.CreateCollection(NamespaceName, CollectionName, New BusinessContext(OrgId, OrgUnitId, Global.App.Context.UserId))
        End Function

    End Module

End Namespace
