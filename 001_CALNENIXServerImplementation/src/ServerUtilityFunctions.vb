Imports System.Data.Common
Imports System.Xml
Imports CALNENIX.Security.Network
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.LayeredConfiguration

Public Class ServerUtilityFunctions
    Private Sub New()

    End Sub

    ''' <summary>
    ''' Both casts throw InvalidCastException unless the message implements IMessageWithAccessToken
    ''' and its token is an IMilerelUserToken.
    ''' </summary>
    Public Shared Function FetchSeatInformationFromMessage(ByVal message As Messaging.IMessage) As SeatInformation
        Dim msgWithAccessToken As IMessageWithAccessToken

        msgWithAccessToken = CType(message, IMessageWithAccessToken)
        Return CType(msgWithAccessToken.NetworkAccessToken, IMilerelUserToken).SeatInformation
    End Function

    ''' <summary>
    ''' Creates the parameter through the command so it matches the command's provider, then
    ''' attaches and returns it. Returning it lets callers read output values after the command
    ''' runs.
    ''' </summary>
    Public Shared Function CreateCommandParameter(ByVal dbCommand As System.Data.IDbCommand, ByVal dbType As System.Data.DbType, ByVal direction As System.Data.ParameterDirection, _
    ByVal parameterName As String, ByVal size As Integer, ByVal parameterValue As Object) As DbParameter

        Dim parameter As DbParameter

        parameter = dbCommand.CreateParameter()
        parameter.DbType = dbType
        parameter.Direction = direction
        parameter.ParameterName = parameterName
        parameter.Size = size
        parameter.Value = parameterValue
        dbCommand.Parameters.Add(parameter)
        Return parameter
    End Function

    Public Shared Function GetConfigurationElement(ByVal configuration As XmlDocument, ByVal xpath As String) As Object
        Dim node As XmlNode

        ' The search starts at the document's last child, which is the root element only when
        ' nothing follows the root. node.Value holds text for attribute and text nodes but is
        ' Nothing for an element.
        node = configuration.LastChild.SelectSingleNode(xpath)

        If node Is Nothing Then
            Throw New InvalidConfigurationException(Nothing, "Configuration setting {0} could not be found.", xpath)
        Else
            Return node.Value
        End If
    End Function


End Class
