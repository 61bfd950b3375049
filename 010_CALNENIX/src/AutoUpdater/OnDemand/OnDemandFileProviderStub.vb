' Fallback provider that fetches nothing and reports success only when the named file already
' exists.
Namespace AutoUpdater.OnDemand

    Public Class OnDemandFileProviderStub
        Implements IOnDemandFileProvider

        Public Function UpdateFile(filename As String) As Boolean Implements IOnDemandFileProvider.UpdateFile
            Return System.IO.File.Exists(filename)
        End Function

    End Class

End Namespace
