Imports System.Runtime.Serialization

Namespace EmailAndFax

    ''' <summary>
    ''' Denotes an application configuration error for an inaccessible or misconfigured SMTP server
    ''' </summary>
    ''' <remarks></remarks> 
    <Serializable()> Public Class MissingSMTPServerConfigurationException
        Inherits ApplicationException

        ''' <summary>
        ''' Constructor for ISerializable 
        ''' </summary>
        ''' <param name="info">Serialization info.</param>
        ''' <param name="context">Streaming context.</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub 'New

        ''' <summary>
        ''' Constructs an instance of the Exception class
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            MyBase.New(String.Format("The {0} configuration value is either missing or invalid.", "Smtp.SmtpServerAddress"))
        End Sub 'New

    End Class

End Namespace
