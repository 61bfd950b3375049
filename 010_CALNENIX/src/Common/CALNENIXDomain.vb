' Creates a separate application domain whose settings come from folders under the current
' domain's base directory and the user's application data folder. The constructor fills an
' AppDomainSetup by calling the private Initialize helpers in turn. Each helper builds a path and
' creates any missing directory. If that fails with an IOException, the helper rethrows it wrapped
' in a plain Exception with the same message. The new domain gets the current domain's evidence
' and is exposed through ApplicationDomain, and disposing unloads it and clears both fields.
Imports CALNENIX.Common

Namespace Common

    Public Class CALNENIXDomain
        Implements System.IDisposable


        ''' <summary>
        ''' Holds the domain that the constructor creates; it is Nothing after Dispose.
        ''' </summary>
        Private _AppDomain As AppDomain
        ''' <summary>
        ''' Holds the setup the domain was created from; it is kept only until Dispose.
        ''' </summary>
        Private _AppDomainSetup As AppDomainSetup

        Public ReadOnly Property ApplicationDomain() As AppDomain
            Get
                Return _AppDomain
            End Get
        End Property


        ''' <summary>
        ''' Returns the Temp environment variable when it is set, otherwise a Temp folder under the
        ''' base directory. For example, base "C:\App" with no Temp variable gives "C:\App\Temp",
        ''' which is created if missing.
        ''' </summary>
        Private Function InitializeCachePath() As String
            'Use Current Directory as Application Root if Run from Shell
            Dim sApplicationRoot As String = System.AppDomain.CurrentDomain.BaseDirectory

            ' Adds a trailing separator so that "Temp" becomes a child folder; "C:\App" becomes
            ' "C:\App\" before the name is appended.
            If Not sApplicationRoot.EndsWith(System.IO.Path.DirectorySeparatorChar) Then
                sApplicationRoot += System.IO.Path.DirectorySeparatorChar
            End If

            ' In Visual Basic, Nothing = "" is True, so an unset variable and an empty one both
            ' take the fallback branch.
            If Environment.GetEnvironmentVariable("Temp") = "" Then
                'Create "workaround" Temp Folder
                If Not IO.Directory.Exists(sApplicationRoot + "Temp") Then
                    Try
                        IO.Directory.CreateDirectory(sApplicationRoot + "Temp")
                    Catch ex As IO.IOException

                        ' Only IOException is wrapped here; other exception types propagate
                        ' unchanged.
                        Throw New Exception(ex.Message, ex)

                    End Try
                End If

                ' The returned path has no trailing separator.
                Return sApplicationRoot + "Temp"
            Else
                'Normal Setups should come here
                Return Environment.GetEnvironmentVariable("Temp").ToString()
            End If
        End Function

        ''' <summary>
        ''' Returns &lt;AppData&gt;\TalleVik\CALNENIX7 and creates each level that is missing. For
        ''' example, "...\Roaming" becomes "...\Roaming\TalleVik\CALNENIX7".
        ''' </summary>
        Private Function InitializeDynamicBasePath() As String

            ' The application data folder itself is created first, so the child folders below
            ' always have a parent to go into.
            If Not IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)) Then
                Try
                    IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
                Catch ex As IO.IOException

                    Throw New Exception(ex.Message, ex)

                End Try
            End If

            Dim sTalleVikCompanyPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

            If Not sTalleVikCompanyPath.EndsWith(System.IO.Path.DirectorySeparatorChar) Then
                sTalleVikCompanyPath += System.IO.Path.DirectorySeparatorChar
            End If

            'Get company folder
            If Not IO.Directory.Exists(sTalleVikCompanyPath + "TalleVik") Then
                Try
                    IO.Directory.CreateDirectory(sTalleVikCompanyPath + "TalleVik")
                Catch ex As IO.IOException

                    Throw New Exception(ex.Message, ex)

                End Try
            End If

            ' The separator is checked again so that CALNENIX7 is nested under TalleVik rather than
            ' joined onto its name.
            sTalleVikCompanyPath += "TalleVik"

            If Not sTalleVikCompanyPath.EndsWith(System.IO.Path.DirectorySeparatorChar) Then
                sTalleVikCompanyPath += System.IO.Path.DirectorySeparatorChar
            End If

            'Get CALNENIX application folder
            If Not IO.Directory.Exists(sTalleVikCompanyPath + "CALNENIX7") Then
                Try
                    IO.Directory.CreateDirectory(sTalleVikCompanyPath + "CALNENIX7")
                Catch ex As IO.IOException

                    Throw New Exception(ex.Message, ex)

                End Try
            End If

            Return sTalleVikCompanyPath + "CALNENIX7"
        End Function

        ''' <summary>
        ''' Returns "&lt;base&gt;\Assemblies", creating the folder if missing; the constructor uses
        ''' it as the private bin path for assembly probing.
        ''' </summary>
        Private Function InitializePrivateBinPath() As String

            Dim sApplicationRoot As String = System.AppDomain.CurrentDomain.BaseDirectory

            If Not sApplicationRoot.EndsWith(System.IO.Path.DirectorySeparatorChar) Then
                sApplicationRoot += System.IO.Path.DirectorySeparatorChar
            End If

            If Not System.IO.Directory.Exists(sApplicationRoot + "Assemblies") Then
                Try
                    System.IO.Directory.CreateDirectory(sApplicationRoot + "Assemblies")
                Catch ex As IO.IOException

                    Throw New Exception(ex.Message, ex)

                End Try
            End If

            Return sApplicationRoot + "Assemblies"
        End Function

        ''' <summary>
        ''' Builds and creates the same "&lt;base&gt;\Assemblies" path as InitializePrivateBinPath.
        ''' When PrivateBinPathProbe is any non-null string, the runtime leaves the application base
        ''' out of probing, so assemblies resolve from the private bin path.
        ''' </summary>
        Private Function InitializePrivateBinPathProbe() As String

            Dim sApplicationRoot As String = System.AppDomain.CurrentDomain.BaseDirectory

            If Not sApplicationRoot.EndsWith(System.IO.Path.DirectorySeparatorChar) Then
                sApplicationRoot += System.IO.Path.DirectorySeparatorChar
            End If

            If Not System.IO.Directory.Exists(sApplicationRoot + "Assemblies") Then
                Try
                    System.IO.Directory.CreateDirectory(sApplicationRoot + "Assemblies")
                Catch ex As IO.IOException

                    Throw New Exception(ex.Message, ex)

                End Try
            End If

            Return sApplicationRoot + "Assemblies"
        End Function

        ''' <summary>
        ''' Returns "&lt;base&gt;\&lt;entry assembly name&gt;.config"; an entry assembly named
        ''' "Host" gives "C:\App\Host.config". The file's existence is not checked.
        ''' </summary>
        Private Function InitializeConfigurationFile() As String

            Dim sApplicationRoot As String = System.AppDomain.CurrentDomain.BaseDirectory

            If Not sApplicationRoot.EndsWith(System.IO.Path.DirectorySeparatorChar) Then
                sApplicationRoot += System.IO.Path.DirectorySeparatorChar
            End If

            InitializeConfigurationFile = sApplicationRoot + System.Reflection.Assembly.GetEntryAssembly().GetName().Name + ".config"

        End Function

        Public Sub New()
            ' Delegates to the named constructor with the default application name.
            Me.New("CALNENIX7")
        End Sub

        ''' <summary>
        ''' ApplicationName serves as both the setup's application name and the new domain's
        ''' friendly name.
        ''' </summary>
        Public Sub New(ByVal ApplicationName As String)
            Dim sApplicationRoot As String = System.AppDomain.CurrentDomain.BaseDirectory
            Dim newDomain As System.AppDomain

            If Not sApplicationRoot.EndsWith(System.IO.Path.DirectorySeparatorChar) Then
                sApplicationRoot += System.IO.Path.DirectorySeparatorChar
            End If


            _AppDomainSetup = New System.AppDomainSetup()

            With _AppDomainSetup
                .ApplicationName = ApplicationName

                'Set Active to the appdomain setup
                .LoaderOptimization = LoaderOptimization.MultiDomain

                ' The helpers run in this order and create folders as they go. An exception from
                ' any of them ends construction before a domain exists, but folders made by
                ' earlier helpers remain.
                .CachePath = Me.InitializeCachePath()
                .DynamicBase = Me.InitializeDynamicBasePath()
                .PrivateBinPath = Me.InitializePrivateBinPath()
                .PrivateBinPathProbe = Me.InitializePrivateBinPathProbe()
                .ConfigurationFile = Me.InitializeConfigurationFile()
            End With

            ' Passing the current domain's evidence gives the new domain the same evidence as its
            ' creator.
            newDomain = System.AppDomain.CreateDomain(ApplicationName, _
                                               System.AppDomain.CurrentDomain.Evidence, _
                                               _AppDomainSetup)

            ' The field is set only after CreateDomain returns, so a failed creation leaves it
            ' Nothing.
            _AppDomain = newDomain
        End Sub

        ''' <summary>
        ''' Unloads the domain, then clears both references. After this, ApplicationDomain returns Nothing.
        ''' </summary>
        Protected Overridable Sub Dispose()
            ' Because of this guard, a second Dispose call skips unloading and only clears the
            ' fields again.
            If _AppDomain IsNot Nothing Then
                System.AppDomain.Unload(_AppDomain)
            End If
            _AppDomain = Nothing
            _AppDomainSetup = Nothing
        End Sub

#Region "IDisposable Support"

        ''' <summary>
        ''' The interface call is routed to the overridable Dispose, so a subclass changes cleanup
        ''' by overriding that method.
        ''' </summary>
        Private Overloads Sub IDisposable_Dispose() Implements IDisposable.Dispose

            'Do not Change
            Me.Dispose()

        End Sub

#End Region

    End Class

End Namespace
