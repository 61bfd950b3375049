' Serializable exception type derived from AutoUpdaterException that adds no state of its own; it
' passes an inner exception, a message and message parameters to the base.
Namespace Server.ResourceStorage.InstallationDatabase

  <Serializable()>
  Public Class InstallationInfoUnavailableException
    Inherits AutoUpdaterException

    Sub New(ByVal innerException As Exception, _
            ByVal message As String, ByVal ParamArray messageParameters() As Object)
      MyBase.New(innerException, message, messageParameters)
    End Sub

    ''' <summary>
    ''' Deserialization constructor, required for a Serializable exception to be rebuilt; it
    ''' restores state entirely through the base.
    ''' </summary>
    Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
            ByVal context As System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
    End Sub

  End Class

End Namespace
