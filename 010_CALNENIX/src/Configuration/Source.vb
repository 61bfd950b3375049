Imports CALNENIX.Enumerations.Configuration

Namespace Configuration
''' <summary>
''' This class wraps individual data sources used for the Configuration data
''' </summary>
Public Class Source

#Region " Variables OR Field Members "

    Public Name As String
    Public Type As ConfigurationSourceType
    Public URI As System.Uri
    Public Layer As ConfigurationLayerType

#End Region

End Class
End Namespace
