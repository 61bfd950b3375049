' Defines a request and response pair for listing form files. The request carries a configuration
' layer and seat information, both fixed at construction. The reply returns names in a
' StringCollection, and both types implement IMessageWithoutSign.
Imports System.Collections.Specialized
Imports CALNENIX.Enumerations.Configuration
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.BusinessMessages

Namespace Server.BusinessMessages.OnDemandScreens

#Region "Request message"

    <Serializable()> Public Class FormFileListDownloadRequest
        Inherits MessageWithAccessToken
        Implements IMessageWithoutSign

        Public ReadOnly Property FileLocation As ConfigurationLayerType
        Public ReadOnly Property SeatInformation As SeatInformation
        Public Sub New(FileLocation As ConfigurationLayerType, SeatInformation As SeatInformation)
            _FileLocation = FileLocation
            _SeatInformation = SeatInformation
        End Sub

    End Class

#End Region

#Region "Response message"

    <Serializable()> Public Class FormFileListDownloadResponse
        Inherits MessageWithAccessToken
        Implements IMessageWithoutSign

        ''' <summary>
        ''' The collection is created empty and has no setter, so it is filled in place.
        ''' </summary>
        Public ReadOnly Property ListOfForms As New StringCollection
    End Class

#End Region

End Namespace
