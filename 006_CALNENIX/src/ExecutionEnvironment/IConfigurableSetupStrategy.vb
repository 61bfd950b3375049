Imports System.Xml

Namespace ExecutionEnvironment

  ''' <summary>
  ''' Defines the configurable setup routine for execution environment.
  ''' </summary>
  Public Interface IConfigurableSetupStrategy

    ''' <summary>
    ''' Setups the environment using the configuration.
    ''' </summary>
    ''' <param name="xmlNode">The XML node.</param>
    Sub SetUp(xmlNode As XmlNode)

  End Interface

End Namespace
