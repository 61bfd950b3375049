Namespace InstallationDatabase

    ''' <summary>
    ''' As opposed to GlobalInstallationInfoContainer (which contains the actual ata obtained from
    ''' the configuration file or the database), this container object provides the globally accessible
    ''' reference to the information loading strategy. So, when the server software is up and running,
    ''' the condiguration file can be auto-updated.
    ''' </summary>
    Public Class GlobalInstallationInfoLoadingStrategyContainer

        ''' <summary>
        ''' Only the shared members are used, so no instances are made.
        ''' </summary>
        Private Sub New()
            MyBase.New()

        End Sub

        ''' <summary>
        ''' Stays Nothing until a setup strategy assigns a loader. UpdateInstallationInfoInformation
        ''' calls Load on it without checking.
        ''' </summary>
        Private Shared val_InstallationInfoLoader As IInstallationInfoLoader
        Public Shared Property InstallationInfoLoader As IInstallationInfoLoader
            <DebuggerStepThrough()>
            Get
                SyncLock SyncRoot
                    Return val_InstallationInfoLoader
                End SyncLock
            End Get
            <DebuggerStepThrough()>
            Set(ByVal value As IInstallationInfoLoader)
                SyncLock SyncRoot
                    val_InstallationInfoLoader = value
                End SyncLock
            End Set
        End Property

        ''' <summary>
        ''' This lock is separate from the dataset container's lock, so swapping the loader does not
        ''' contend with dataset readers.
        ''' </summary>
        Private Shared val_SyncRoot As Object = New Object
        Public Shared ReadOnly Property SyncRoot As Object
            <DebuggerStepThrough()>
            Get
                Return val_SyncRoot
            End Get
        End Property

    End Class

End Namespace
