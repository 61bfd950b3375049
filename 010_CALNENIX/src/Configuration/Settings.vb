Imports theXmlNode = System.Xml.XmlNode
Imports System.Xml
Imports System.IO
Imports CALNENIX.Enumerations.Configuration
Imports System.Text.RegularExpressions

Namespace Configuration
''' <summary>
''' This class manages the shared settings that are used by a lot of the objects
''' in the framework.
''' </summary>
Public Class Settings

    Private Shared _Instance As Settings

#Region " ConfigurationObjectName Property "

    Private Const DEFAULT_SETTINGS_CONFIGURATION_OBJECT As String = "Config.xml"

    Private _ConfigurationObjectName As String
    ''' <summary>
    ''' Gets or sets the name of the pointer file where we store settings information.
    ''' </summary>
    Public Property ConfigurationObjectName() As String
        Get
            If _ConfigurationObjectName = "" Then
                Return DEFAULT_SETTINGS_CONFIGURATION_OBJECT
            Else
                Return _ConfigurationObjectName
            End If
        End Get
        Set(ByVal Value As String)
            _ConfigurationObjectName = Value
        End Set
    End Property

#End Region

#Region " SettingsSectionName Property "

    Private Const DEFAULT_SETTINGS_SECTION_NAME As String = "Settings"

    Private _SettingsSectionName As String
    ''' <summary>
    ''' Gets or sets the name of the section from where we store the settings information.
    ''' </summary>
    Public Property SettingsSectionName() As String
        Get
            If _SettingsSectionName = "" Then
                Return DEFAULT_SETTINGS_SECTION_NAME
            Else
                Return _SettingsSectionName
            End If
        End Get
        Set(ByVal Value As String)
            _SettingsSectionName = Value
        End Set
    End Property

#End Region


    Private _Manager As Manager
    Private _Config As XmlElement
    ''' <summary>
    ''' Gets the <see cref="Manager" /> that is being used within this class
    ''' </summary>
    Public ReadOnly Property Manager() As Manager
        Get
            If _Manager Is Nothing Then
                _Manager = CALNENIX.Configuration.Manager.Instance
            End If
            Return _Manager
        End Get
    End Property

    Public Shared ReadOnly Property Instance() As Settings
        Get
            If _Instance Is Nothing Then
                _Instance = New Settings()
            End If
            Return _Instance
        End Get
    End Property


    Public ReadOnly Property Config() As XmlElement
        Get
            Dim oConfig As XmlElement
            oConfig = CType(Manager.GetObject(ConfigurationObjectName, ConfigurationObjectType.Settings), XmlElement)
            Return oConfig
        End Get
    End Property

    '
    ' Constructor
    '
    Private Sub New()

        'Override the ConfigurationObjectName with what has been configured in the ConfigurationManager
        Dim sConfigSettingsFileName As String = System.Configuration.ConfigurationManager.AppSettings.Get("ConfigSettingsFile")

        If Not sConfigSettingsFileName Is Nothing Then
            ConfigurationObjectName = sConfigSettingsFileName
        End If

    End Sub

#Region " GetValue formatted string methods "

    ''' <summary>
    ''' Gets a setting value by providing a formatted string.
    ''' </summary>
    ''' <param name="Item">The name of the item.</param>
    ''' <param name="Property">The name of the property.</param>
    ''' <param name="PropertyType">The type of the property.</param>
    ''' <returns>The value of the setting as a <see cref="System.Object" />.</returns>
    Public Overloads Shared Function GetValue(ByVal Item As String,
                                    ByVal [Property] As String,
                                    Optional ByVal PropertyType As SettingsPropertyTypeEnum = SettingsPropertyTypeEnum.String) As Object

        Return GetValue(Instance.SettingsSectionName, Item, [Property], PropertyType)

    End Function

    Public Overloads Shared Function GetValue(ByVal Address As String,
                                    Optional ByVal PropertyType As SettingsPropertyTypeEnum = SettingsPropertyTypeEnum.String) As Object

        Dim sValue As String = Nothing
        Dim oConverted As Object = Nothing
        Dim oMatch As Match
        Dim oRegEx As New Regex("^(?:(?<Section>\w+)\.)?(?<Item>\w+)\.(?<Property>\w+)$")

        oMatch = oRegEx.Match(Address)

        If oMatch.Success Then
            Dim sSection As String = oMatch.Groups(1).ToString
            If sSection = "" Then
                sSection = Instance.SettingsSectionName
            End If
            sValue = GetStringValue(sSection, oMatch.Groups(2).ToString, oMatch.Groups(3).ToString)
        End If


        Select Case PropertyType
            Case SettingsPropertyTypeEnum.String : oConverted = sValue
            Case SettingsPropertyTypeEnum.Boolean : oConverted = TypeConverter.ToBoolean(sValue)
            Case SettingsPropertyTypeEnum.Integer : oConverted = TypeConverter.ToInteger(sValue)
            Case SettingsPropertyTypeEnum.DateTime : oConverted = TypeConverter.ToDateTime(sValue)
            Case SettingsPropertyTypeEnum.Decimal : oConverted = TypeConverter.ToDecimal(sValue)
        End Select

        Return oConverted

    End Function

    ''' <summary>
    ''' Gets a raw setting string based on the specified location and property.
    ''' </summary>
    ''' <param name="Section">The section.</param>
    ''' <param name="Item">The item.</param>
    ''' <param name="Property">The property.</param>
    ''' <returns>A string that corresponds to a specific property of the item.
    ''' An empty string is returned if the setting is not found.</returns>
    Public Shared Function GetStringValue(ByVal Section As String,
                                          ByVal Item As String,
                                          ByVal [Property] As String) As String

        Dim node As XmlNode = CType(Settings.Instance.Config, XmlNode)
        If Not node Is Nothing Then
            node = node.SelectSingleNode( _
                String.Format("/Configuration/Data/Section[@Name='{0}']/Item[@Name='{1}']/@{2}", Section, Item, [Property]))
        End If

        If node Is Nothing Then
            Return String.Empty
        End If

        Return node.InnerText

    End Function

#End Region

#Region " GetValue type based methods "

    ''' <summary>
    ''' Gets the value associated with a particular setting item.
    ''' </summary>
    ''' <param name="Section">The Section where the setting will be search.</param>
    ''' <param name="Item">The name of the setting</param>
    ''' <param name="Property">The property to search.</param>
    ''' <param name="PropertyType">The type of parameter we want returned.</param>
    Public Overloads Shared Function GetValue(ByVal Section As String,
                                              ByVal Item As String,
                                              ByVal [Property] As String,
                                              ByVal PropertyType As SettingsPropertyTypeEnum) As Object

        Return TypeConverter.ConvertStringValue(GetStringValue(Section, Item, [Property]), PropertyType)

    End Function


#End Region

    Public Shared Function GetSection(ByVal Name As String) As XmlNode

        Dim node As XmlNode = CType(Settings.Instance.Config, XmlNode)
        If node Is Nothing Then Return Nothing
        Return node.SelectSingleNode("/Configuration/Data/Section[@Name='" & Name & "']")


    End Function


End Class
End Namespace
