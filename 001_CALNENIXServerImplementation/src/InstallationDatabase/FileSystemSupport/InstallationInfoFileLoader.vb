' Builds the installation data set from an XML file that may sit at any of several
' semicolon-separated candidate paths. The constructor splits the paths once. Load first tries
' each path as given, then, if the configuration manager exists, tries each path beneath each
' configuration source's local folder. The first file found is read; if none is found, Load throws
' an ApplicationException listing every candidate.
Imports System.Text.RegularExpressions
Imports System.IO

Namespace InstallationDatabase.FileSystemSupport

    Public Class InstallationInfoFileLoader : Implements IInstallationInfoLoader

        Public Sub New(pathToFile As String)
            MyBase.New()

            ' The semicolon has no special meaning in a regex, so this is a plain split:
            ' "a.xml;cfg\a.xml" gives two candidates, and an empty argument gives one empty
            ' candidate.
            Me.val_PathsToFile = Regex.Split(pathToFile, ";")
        End Sub

        Private val_PathsToFile() As String
        Public ReadOnly Property PathsToFile As String()
            Get
                Return Me.val_PathsToFile
            End Get
        End Property

        Public Function Load() As DataSet_Installation Implements IInstallationInfoLoader.Load
            Dim ds As DataSet_Installation = New DataSet_Installation
            Dim loadedSuccessfully As Boolean = False

            '*** Attempt 1: Search the user-specified path.
            For Each pathToFile As String In PathsToFile
                ' Relative candidates resolve against the process's current directory, and only
                ' the first existing one is read.
                If File.Exists(pathToFile) Then
                    ds.ReadXml(pathToFile)
                    loadedSuccessfully = True
                    Exit For
                End If
            Next
            If Not loadedSuccessfully Then
                '*** Check that Configuration Manager is instantiated (and the installation is configured)
                If CALNENIX.Configuration.Manager.Instance IsNot Nothing Then
                    '*** Attempt 2: Search the standard file locations
                    For Each src As Configuration.Source In CALNENIX.Configuration.Manager.Instance.GetSources(Enumerations.Configuration.ConfigurationObjectType.Unspecified, Nothing)
                        ' Sources form the outer loop, so every candidate is tried under one
                        ' source before the next source is considered.
                        For Each pathToFile As String In PathsToFile
                            ' Path.Combine returns pathToFile unchanged when it is rooted, so an
                            ' absolute candidate is simply checked again here.
                            Dim configFilePath As String = Path.Combine(src.URI.LocalPath, pathToFile)
                            If File.Exists(configFilePath) Then
                                '*** Load the data file.
                                ds.ReadXml(configFilePath)
                                loadedSuccessfully = True
                                Exit For
                            End If
                        Next
                        If loadedSuccessfully Then
                            Exit For
                        End If
                    Next
                End If
            End If

            '*** Does the file exist?
            If Not loadedSuccessfully Then
                '*** No, the file cannot be found at the specified location.
                Throw New ApplicationException( _
                    "The configuration file was not found at the following locations: " & String.Join(";", Me.PathsToFile))
            End If

            ' Marks the freshly read rows as unchanged, so later change tracking starts from the
            ' loaded state.
            ds.AcceptChanges()
            Return ds
        End Function

    End Class

End Namespace
