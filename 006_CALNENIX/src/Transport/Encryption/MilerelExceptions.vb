' Exception types passed between the server and client sides of the encryption layer. Each has the
' serialization constructor and GetObjectData because the server sink writes exceptions into the
' response stream with BinaryFormatter, and the client deserializes them and throws them.
Imports System.Runtime.Serialization

Namespace Transport.Encryption

    <Serializable()> Public Class EncryptionContextLostException
        Inherits ApplicationException

        Public Sub New(info As SerializationInfo, context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New(Exception As Exception)
            ' Keeps the cause as InnerException, and the message tells the caller that keys will
            ' be restored on the next invocation.
            MyBase.New("The security context has been lost. Encryption keys will be restored during the next invocation.", Exception)
        End Sub

        Public Overrides Sub GetObjectData(info As SerializationInfo, context As StreamingContext)
            MyBase.GetObjectData(info, context)
        End Sub

    End Class

    <Serializable()> Public Class EncryptionSinkException
        Inherits ApplicationException

        Public Sub New(info As SerializationInfo, context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New(Message As String)
            MyBase.New(Message)
        End Sub

        Public Overrides Sub GetObjectData(info As SerializationInfo, context As StreamingContext)
            MyBase.GetObjectData(info, context)
        End Sub

    End Class

    <Serializable()> Public Class UnknownRequestTypeException
        Inherits ApplicationException

        Public Sub New()
            ' Sent back to the client when the first byte of an encrypted request matches neither
            ' a key request nor a data request.
            MyBase.New("Unknown Request Type")
        End Sub

        Public Sub New(info As SerializationInfo, context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Overrides Sub GetObjectData(info As SerializationInfo, context As StreamingContext)
            MyBase.GetObjectData(info, context)
        End Sub
    End Class

End Namespace
