Imports System.IO
Imports System.Reflection

Namespace ExecutionEnvironment.Security

  ''' <summary>
  ''' Defines the interface for a secure assembly loading strategy.
  ''' </summary>
  Public Interface ISecureAssemblyLoadingStrategy

    ''' <summary>
    ''' Loads the assembly in a secure way.
    ''' </summary>
    ''' <param name="path">The path.</param>
    ''' <returns>
    ''' Assembly loaded in secure way.
    ''' </returns>
    Function LoadAssembly(ByVal path As String) As Assembly

    ''' <summary>
    ''' Checks that assembly is valid, loaded secure and contains no security vulnerabilities.
    ''' </summary>
    ''' <param name="assembly">The assembly.</param>
    Sub CheckAssembly(ByVal assembly As [Assembly])

  End Interface

End Namespace
