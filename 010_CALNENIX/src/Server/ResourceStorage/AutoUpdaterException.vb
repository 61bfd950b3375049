' Application exception whose message is formatted from a template and its parameters, with the
' causing exception kept as the inner exception.
Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.Serialization

Namespace Server.ResourceStorage
<Serializable()> _
Public Class AutoUpdaterException
	Inherits ApplicationException

	Public Sub New(ByVal innerException As Exception, ByVal message As String, ByVal ParamArray messageParameters() as Object)
		' String.Format throws FormatException if a placeholder index exceeds the parameters
		' given.
		MyBase.New(String.Format(message, messageParameters), innerException)
	End Sub

	Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
		MyBase.New(info, context)
	End Sub

End Class
End Namespace
