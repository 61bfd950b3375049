' Signals a missing resource file; both constructors only forward to AutoUpdaterException,
' including the one that rebuilds it from SerializationInfo.
Imports System.Runtime.Serialization

Namespace Server.ResourceStorage.FileSystemStorage
<Serializable()> _
Public Class ResourceNotFoundException
  Inherits AutoUpdaterException

  Public Sub New(innerException As Exception, message As String, ParamArray messageParameters() As Object)
    MyBase.New(innerException, message, messageParameters)
  End Sub

  Public Sub New(info As SerializationInfo, context As StreamingContext)
    MyBase.New(info, context)
  End Sub

End Class
End Namespace
