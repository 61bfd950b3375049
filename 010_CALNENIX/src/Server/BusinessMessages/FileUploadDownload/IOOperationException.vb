Namespace Server.BusinessMessages.FileUploadDownload
    ' This exception is used insted of IO operations errors. In most cases passed to client as
    ' soap error
    <Serializable()> Public Class IOOperationException
        Inherits ApplicationException

        ' message: the exception message 
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub

        ' message.: the exception message
        ' inner   : exception class that caused this exception  
        Public Sub New(message As String, inner As Exception)
            ' Keeps the original exception as InnerException, so the underlying IO cause still
            ' travels with it.
            MyBase.New(message, inner)
        End Sub

        ' info    : The SerializationInfo that holds the serialized object 
        ' context : The StreamingContext that contains the source or destination of the serialized stream associated with the object 
        Public Sub New(info As System.Runtime.Serialization.SerializationInfo,
                       context As System.Runtime.Serialization.StreamingContext)
            ' The formatter calls this constructor to rebuild the exception. Without it,
            ' deserialization on the receiving side fails.
            MyBase.New(info, context)
        End Sub
    End Class
End Namespace
