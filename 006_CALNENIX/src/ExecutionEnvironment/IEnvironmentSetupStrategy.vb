Namespace ExecutionEnvironment

  ''' <summary>
  ''' Defines the interface for a setup routine for execution environment.
  ''' </summary>
  Public Interface IEnvironmentSetupStrategy

    ''' <summary>
    ''' Setups the environment.
    ''' </summary>
    Sub SetUp()

  End Interface

End Namespace
