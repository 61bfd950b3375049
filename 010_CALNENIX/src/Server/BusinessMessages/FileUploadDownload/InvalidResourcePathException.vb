Namespace Server.BusinessMessages.FileUploadDownload
    ''' <summary>
    ''' Serializable so it can cross the client and server boundary. The formatter calls the
    ''' SerializationInfo constructor when it rebuilds the exception on the receiving side.
    ''' </summary>
    <Serializable()> Public Class InvalidResourcePathException
        Inherits ApplicationException

        ' message: the exception message 
        Public Sub New(message As String)
            MyBase.New(message)

        End Sub
        ' message.: the exception message
        ' inner   : exception class that caused this exception  
        Public Sub New(message As String, inner As Exception)
            MyBase.New(message, inner)
        End Sub

        ' info    : The SerializationInfo that holds the serialized object 
        ' context : The StreamingContext that contains the source or destination of the serialized stream associated with the object 
        Public Sub New(info As System.Runtime.Serialization.SerializationInfo,
                       context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)

        End Sub
    End Class
End Namespace
