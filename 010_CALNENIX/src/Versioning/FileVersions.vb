' Keeps a list of FileVersion entries for a folder tree and saves it as VersionManifest.xml inside
' that folder. Building with a starting path loads that manifest if it exists. Otherwise it walks
' the tree recursively and adds an entry for each file except the manifest itself. It skips
' subfolders whose path contains a separator followed by "forms" or "webforms". Entries are found
' by a case-insensitive path and name match, which AddFile, RemoveFile and RenameFile use to edit
' the list before Save writes it back.
Option Strict On
Option Explicit On

Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Namespace Versioning

    <Serializable()> _
  Public Class FileVersions
        Inherits Collection(Of FileVersion)

        Public Const C_VERSION_MANIFEST_FILENAME As String = "VersionManifest.xml"

        Private _StartingPath As String

#Region "Constructors"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor; this one leaves the list empty
        ''' and touches no files.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Initialize runs before the path is stored, so the list is already filled when the
        ''' constructor returns.
        ''' </summary>
        Public Sub New(ByVal StartingPath As String)
            Me.Initialize(StartingPath)
            _StartingPath = StartingPath
        End Sub

#End Region

#Region "Public Properties"

        ''' <summary>
        ''' Compares both keys lowercased and returns the first matching entry, or Nothing when no
        ''' entry matches.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal FilePath As String, ByVal FileName As String) As FileVersion
            Get
                For Each TargetFile In Me
                    If TargetFile.FilePath.ToLower = FilePath.ToLower Then
                        If TargetFile.FileName.ToLower = FileName.ToLower Then
                            Return TargetFile
                        End If
                    End If
                Next

                Return Nothing
            End Get
        End Property

#End Region

#Region "Public Methods"

        ''' <summary>
        ''' An existing manifest wins over a folder scan, so files added to disk after the manifest
        ''' was written are not listed.
        ''' </summary>
        Protected Sub Initialize(ByVal StartingPath As String)
            Dim VersionManifest As String = Path.Combine(StartingPath, C_VERSION_MANIFEST_FILENAME)
            If File.Exists(VersionManifest) Then
                Me.Read(VersionManifest)
            Else
                Me.AddFiles(StartingPath, String.Empty)
            End If
        End Sub


        ''' <summary>
        ''' Appends the deserialized entries without clearing the list, so reading twice duplicates
        ''' them. It returns True on success; a missing file or bad XML throws, since Finally only
        ''' closes the stream.
        ''' </summary>
        Public Function Read(ByVal FileName As String) As Boolean
            Dim manifest As FileVersions = Nothing
            Dim xs As XmlSerializer = Nothing
            Dim stream As FileStream = Nothing

            Try
                manifest = New FileVersions()
                ' Uses the runtime type, so a subclass reads and writes its own shape.
                xs = New XmlSerializer(Me.GetType)
                stream = New FileStream(FileName, FileMode.Open)
                manifest = CType(xs.Deserialize(stream), FileVersions)
                For Each TargetFile In manifest
                    Me.Add(TargetFile)
                Next
                Return True
            Finally
                Try
                    If stream IsNot Nothing Then
                        stream.Close()
                    End If
                Catch ex As Exception
                End Try

                manifest = Nothing
                xs = Nothing
                stream = Nothing
            End Try
        End Function

        ''' <summary>
        ''' FilePath is a folder; the manifest name is appended, and FileMode.Create replaces any
        ''' existing manifest there.
        ''' </summary>
        Public Function Save(ByVal FilePath As String) As Boolean
            Dim xs As XmlSerializer = Nothing
            Dim stream As FileStream = Nothing

            Try
                Dim PathName As String = Path.Combine(FilePath, C_VERSION_MANIFEST_FILENAME)
                xs = New XmlSerializer(Me.GetType)
                stream = New FileStream(PathName, FileMode.Create)
                xs.Serialize(stream, Me)
                Return True
            Finally
                Try
                    If stream IsNot Nothing Then
                        stream.Close()
                    End If
                Catch ex As Exception
                End Try

                xs = Nothing
                stream = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Each recursive call keeps the same root and passes a root-relative ChildFolderPath.
        ''' Files in the root get "." as the middle argument, e.g. root "C:\V1" gives "." for
        ''' "C:\V1\a.dll" and "Bin" for "C:\V1\Bin\b.dll".
        ''' </summary>
        Protected Sub AddFiles(ByVal VersionRootPath As String, ByVal ChildFolderPath As String)
            Dim ScanFolder As String
            If String.IsNullOrEmpty(ChildFolderPath) Then
                ScanFolder = VersionRootPath
            Else
                ScanFolder = Path.Combine(VersionRootPath, ChildFolderPath)
            End If

            For Each FilePath In Directory.GetFiles(ScanFolder)
                Dim TargetFile As New FileInfo(FilePath)
                ' The name compare is case-sensitive, so only a file named exactly
                ' VersionManifest.xml is skipped.
                If Not TargetFile.Name = C_VERSION_MANIFEST_FILENAME Then
                    ' True for the root call; in VB a Nothing string also compares equal to
                    ' String.Empty here.
                    If ChildFolderPath = String.Empty Then
                        Me.Add(New FileVersion(ScanFolder, ".", TargetFile.Name))
                    Else
                        Me.Add(New FileVersion(ScanFolder, ChildFolderPath, TargetFile.Name))
                    End If
                End If
            Next

            For Each SubFolder In Directory.GetDirectories(ScanFolder)

                ' A folder the filter rejects is skipped along with its whole subtree.
                If FileVersions.ExcludeOnDemandDirectories(SubFolder) Then
                    ' Turns the full path into a root-relative one, e.g. root "C:\V1" or "C:\V1\"
                    ' and "C:\V1\Bin\X" give "Bin\X".
                    SubFolder = SubFolder.Replace(VersionRootPath.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar, String.Empty)
                    Me.AddFiles(VersionRootPath, SubFolder)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Adds nothing if an entry already matches ClientFilePath and FileName, or if no file
        ''' exists under ServerFilePath, so repeated calls never add duplicates.
        ''' </summary>
        Public Sub AddFile(ByVal ServerFilePath As String, ByVal ClientFilePath As String, ByVal FileName As String)
            Dim TargetFile As FileVersion = Me.Item(ClientFilePath, FileName)
            If TargetFile Is Nothing Then
                Dim FullPath As String = Path.Combine(ServerFilePath, FileName)
                If File.Exists(FullPath) Then
                    Dim fi As FileInfo = New FileInfo(Path.Combine(ClientFilePath, FileName))
                    Dim NewFile As New FileVersion(ServerFilePath, ClientFilePath, FileName)
                    Me.Add(NewFile)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Removes only the first matching entry.
        ''' </summary>
        Public Sub RemoveFile(ByVal FilePath As String, ByVal FileName As String)
            Dim TargetFile As FileVersion = Me.Item(FilePath, FileName)
            If Not TargetFile Is Nothing Then
                Me.Remove(TargetFile)
            End If
        End Sub

        ''' <summary>
        ''' Changes the found entry in place, so it keeps its list position; without a match nothing
        ''' happens.
        ''' </summary>
        Public Sub RenameFile(ByVal OriginalFilePath As String, ByVal OriginalFileName As String, ByVal NewFilePath As String, ByVal NewFileName As String)
            Dim TargetFile As FileVersion = Me.Item(OriginalFilePath, OriginalFileName)
            If Not TargetFile Is Nothing Then
                TargetFile.FilePath = NewFilePath
                TargetFile.FileName = NewFileName
            End If
        End Sub

        ''' <summary>
        ''' Returns False, meaning skip, when the lowercased path contains a separator followed by
        ''' "forms" or "webforms" anywhere, e.g. both "C:\V1\Forms\X" and "C:\V1\formsOld" are
        ''' skipped.
        ''' </summary>
        Public Shared Function ExcludeOnDemandDirectories(ByVal FullPath As String) As Boolean
            Return Not (FullPath.ToLower().Contains(Path.DirectorySeparatorChar & "forms") OrElse FullPath.ToLower().Contains(Path.DirectorySeparatorChar & "webforms"))
        End Function
#End Region
    End Class


End Namespace
