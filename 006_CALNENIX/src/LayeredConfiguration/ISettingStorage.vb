Imports System.Xml
Imports CALNENIX.ApplicationSettings

Namespace LayeredConfiguration

  ''' <summary>
  ''' Defines the interface for access on setting values.
  ''' </summary>
  Public Interface ISettingStorage

    ''' <summary>
    ''' Gets the current setting value.
    ''' </summary>
    ''' <param name="valueName">Name of the value.</param>
    ''' <returns>The setting which was found.</returns>
    Function GetValue(ByVal valueName As String) As String

    ''' <summary>
    ''' Get the section containing Xml file.
    ''' </summary>
    ''' <param name="sectionName">Name of the section.</param>
    ''' <returns>XmlElement containing the data from XML file.</returns>
    Function GetSection(ByVal sectionName As String) As XmlElement

  End Interface
End Namespace
