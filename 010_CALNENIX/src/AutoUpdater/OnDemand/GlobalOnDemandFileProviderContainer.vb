' Keeps one process-wide IOnDemandFileProvider that any thread can read or replace through a
' shared property. OnDemandFileProviderStub answers until a caller assigns another provider.
Namespace AutoUpdater.OnDemand

    Public NotInheritable Class GlobalOnDemandFileProviderContainer

        'Should be changed by the user
        Private Shared val_OnDemandFileProvider As IOnDemandFileProvider = New OnDemandFileProviderStub

        ''' <summary>
        ''' Both the getter and the setter lock on this object, so a provider assigned on one thread
        ''' is seen by readers on other threads.
        ''' </summary>
        Private Shared val_OnDemandFileProviderLock As Object = New Object

        Private Sub New()

        End Sub


        Public Shared Property OnDemandFileProvider As IOnDemandFileProvider
            Get
                SyncLock val_OnDemandFileProviderLock
                    Return val_OnDemandFileProvider
                End SyncLock
            End Get
            Set(ByVal value As IOnDemandFileProvider)
                SyncLock val_OnDemandFileProviderLock
                    val_OnDemandFileProvider = value
                End SyncLock
            End Set
        End Property

    End Class

End Namespace
