Imports System.Configuration
Imports System.Xml

Namespace ApplicationSettings.DotNetConfigurationSettingsProxy
	''' <summary>
	''' Provides the access to the configuration object model of the executable.
	''' </summary>
	Public NotInheritable Class ApplicationSettingsReader
		Inherits ConfigurationSection
		''' <summary>
		''' Initializes the object.
		''' </summary>
		Public Sub New()
			' The document is created up front so DeserializeSection can load into it.
			Me._SectionContent = New XmlDocument()
		End Sub

		Private _SectionContent As XmlDocument
		''' <summary>
		''' The section content.
		''' </summary>
		Public Property SectionContent() As XmlDocument
			Get
				Return Me._SectionContent
			End Get
			Set(ByVal Value As XmlDocument)
				Me._SectionContent = Value
			End Set
		End Property

		''' <summary>
		''' Deserializes the configuration section.
		''' </summary>
		''' <param name="reader">The reader positioned on the section.</param>
		Protected Overrides Sub DeserializeSection(ByVal reader As XmlReader)
			' Read moves onto the section element, and ReadOuterXml copies that element with all
			' of its children. The element becomes the document root.
			reader.Read()
			SectionContent.LoadXml(reader.ReadOuterXml())
		End Sub ' DeserializeSection
	End Class ' ApplicationSettingsReader


	''' <summary>
	''' Provides the access to the configuration of the executable based on
	''' .NET standard configuration model.
	''' </summary>
	Public NotInheritable Class DotNetConfigurationSettings
		Implements IConfigurationSettings
		''' <summary>
		''' Returns the section's data from the configuration file.
		''' </summary>
		''' <param name="sectionName">Section name to be retrieved.</param>
		''' <returns>The section element.</returns>
		Public Function GetSection(ByVal sectionName As String) As XmlElement Implements IConfigurationSettings.GetSection
			' The section "MilerelSettings" must be declared in configSections with
			' ApplicationSettingsReader as its type, or this lookup fails.
			Dim appSettingsReader As ApplicationSettingsReader = DirectCast(ConfigurationManager.GetSection("MilerelSettings"), ApplicationSettingsReader)

			' Only direct children of the section root are searched.
			' GetSection("ExecutionEnvironment") returns <MilerelSettings><ExecutionEnvironment>,
			' or Nothing if it is absent. sectionName is spliced into XPath, so it must be a plain
			' element name.
			Return DirectCast(appSettingsReader.SectionContent.LastChild.SelectSingleNode("./" & sectionName), XmlElement)
		End Function	'GetSection

		''' <summary>
		''' Returns a value from the configuration file.
		''' </summary>
		''' <param name="valueName">Value name.</param>
		''' <returns>Value's object.</returns>
		Public Function GetValue(ByVal valueName As String) As String Implements IConfigurationSettings.GetValue
			' Reads appSettings; a missing key returns Nothing.
			Return DirectCast(ConfigurationManager.AppSettings(valueName), String)

		End Function	'GetValue
	End Class
End Namespace
