Imports System.Xml

Namespace ApplicationSettings

  ''' <summary>
  ''' Defines the configuration services.
  ''' </summary>
  Public Interface IConfigurationSettings

    ''' <summary>
    ''' Gets the specified configuration value.
    ''' </summary>
    ''' <param name="valueName">Name of the value.</param>
    ''' <returns>The value of the setting within configuration file.</returns>
    Function GetValue(ByVal valueName As String) As String

    ''' <summary>
    ''' Gets the specified configuration section.
    ''' </summary>
    ''' <param name="sectionName">Name of the section.</param>
    ''' <returns>A reference to an <see cref="XmlElement" />instance containing the whole section</returns>
    Function GetSection(ByVal sectionName As String) As XmlElement

  End Interface
End Namespace
