Imports System.Xml
Imports CALNENIX.ApplicationSettings

''' <summary>
''' Starts the SOAP stand-in in-process for every test of this assembly, on the port of the
''' PADSSAuditLogging WebServiceURI in App.config, with the vendor account and IMS roles the tests use.
''' </summary>
<SetUpFixture()>
Public Class SoapStandIn

    Public Const VendorUser As String = "calnenix"
    Public Const VendorPassword As String = "vendor-secret"

    Public Shared Server As SoapServices.SoapServer

    <SetUp()>
    Public Sub StartStandIn()
        ' Under Mono, once the SOAP proxies load System.Web, ConfigurationManager answers from the
        ' test runner's own config file instead of this assembly's, so the MilerelSettings section
        ' is read here, before any proxy, and kept.
        Dim padss As XmlElement = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetSection("PADSSAuditLogging")
        GlobalConfigurationSettingsContainer.ConfigurationSettings = New FixedSettings(CType(padss.ParentNode, XmlElement))
        Dim uri As New Uri(padss.GetAttribute("WebServiceURI"))
        Server = SoapServices.SoapServer.Start({"--port", uri.Port.ToString(), "--vendor", VendorUser & ":" & VendorPassword,
            "--role", "MEMBER=Member", "--role", "STAFF=Staff", "--grant", "000123|0=MEMBER"})
    End Sub

    ''' <summary>The stand-in's address for a service path, e.g. "milerelsso/webservice/service.asmx".</summary>
    Public Shared Function Url(ByVal path As String) As String
        Return Server.BaseUrl & path
    End Function

    <TearDown()>
    Public Sub StopStandIn()
        Server.Stop()
    End Sub

End Class

''' <summary>
''' Configuration settings whose sections are the children of a given MilerelSettings element.
''' </summary>
Public Class FixedSettings
    Implements IConfigurationSettings

    Private ReadOnly _Root As XmlElement

    Public Sub New(ByVal root As XmlElement)
        _Root = root
    End Sub

    Public Function GetSection(ByVal sectionName As String) As XmlElement Implements IConfigurationSettings.GetSection
        Return CType(_Root.SelectSingleNode("./" & sectionName), XmlElement)
    End Function

    Public Function GetValue(ByVal valueName As String) As String Implements IConfigurationSettings.GetValue
        Return Nothing
    End Function

End Class
