' Numbers ten object kinds 0 to 9; Unspecified is 9, so a zero default means Settings.
Namespace Enumerations.Configuration
Public Enum ConfigurationObjectType
    Settings
    Form
    Toolbar
    Theme
    Tasks
    GenericXML
    ToolsDesignMode
    Tools
    Stylesheet
    Unspecified
End Enum
End Namespace
