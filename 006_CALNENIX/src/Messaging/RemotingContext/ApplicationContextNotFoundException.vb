' Exception raised when the current thread has no application context; the default message states
' this, and the serialization constructor lets it be rebuilt after crossing a remoting or
' serialization boundary.
Imports System.Runtime.Serialization
Namespace Messaging.RemotingContext
    <Serializable()> _
    Public Class ApplicationContextNotFoundException
        Inherits ApplicationException

        Public Sub New()
            MyBase.New("There is no application context associated with the current thread.")
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class
End Namespace
