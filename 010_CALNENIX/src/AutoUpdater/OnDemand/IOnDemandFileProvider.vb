' Defines a contract with one function that takes a file name and returns a Boolean.
Namespace AutoUpdater.OnDemand
Public Interface IOnDemandFileProvider
    Function UpdateFile(ByVal filename As String) As Boolean

End Interface
End Namespace
