' Defines a single parameterless function that returns an ApplicationContext for an implementer to
' supply.
Imports CALNENIX.Common

Namespace Common
    Public Interface IApplicationContextFetchingStrategy
        Function GetApplicationContext() As ApplicationContext

    End Interface

End Namespace
