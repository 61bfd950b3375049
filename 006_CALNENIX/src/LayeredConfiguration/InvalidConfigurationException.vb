' An application exception for a configuration setting that is missing or unusable, with a message
' built from a format string.
Imports System.Runtime.Serialization

Namespace LayeredConfiguration
    ''' <summary>
    ''' A configuration setting is missing or cannot be used.
    ''' </summary>
    <Serializable()>
    Public Class InvalidConfigurationException
        Inherits ApplicationException

        Public Sub New(ByVal inner As Exception, ByVal format As String, ByVal ParamArray args() As Object)
            ' The message is String.Format(format, args), so the placeholders in format must match
            ' args.
            MyBase.New(String.Format(format, args), inner)
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class
End Namespace
