' Writes the byte content of an upload request to a file below the upload root for its resource
' type. The target is the root joined with the request's relative name. It must resolve inside the
' root, its parent folders are created, and the Overwrite flag decides whether an existing file is
' replaced or the write fails. Any failure in these steps is rethrown as IOOperationException
' naming the resource type and path.
Imports System.IO
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.BusinessMessages.FileUploadDownload
Imports CALNENIX.Server.Implementation

Namespace FileUploadDownload
    Public Class UploadResourceRequestConsumer
        Implements ISynchronousMessageProcessor

#Region "ISynchronousMessageProcessor Members"
        Public Function ProcessSync(ByVal message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
            Dim uploadResourceRequest As UploadResourceRequest = DirectCast(message, UploadResourceRequest)
            Dim uploadResourceResponse As New UploadResourceResponse
            Dim rootPath As String = ServerResourceServices.GetRootPath(ServerUtilityFunctions.FetchSeatInformationFromMessage(CType(uploadResourceRequest, IMessage)), uploadResourceRequest.ResourceType)
            Dim fullResourcePath As String = String.Empty

            Try
                fullResourcePath = Path.Combine(rootPath, uploadResourceRequest.FullRelativeName)
                ' Rejecting the path here, before any folder is created, stops '..' segments or an
                ' absolute relative name from writing outside the root.
                If Not IsUnderRoot(rootPath, fullResourcePath) Then
                    Throw New IOException("The resource path is outside of the root folder.")
                End If
                Directory.CreateDirectory(Path.GetDirectoryName(fullResourcePath))
                ' FileMode.Create truncates an existing file, while FileMode.CreateNew throws
                ' IOException when the file exists. With Overwrite off, a second upload under the
                ' same name therefore fails.
                Dim mode As FileMode = CType(IIf(uploadResourceRequest.Overwrite, FileMode.Create, FileMode.CreateNew), FileMode)

                ' FileShare.None keeps other handles off the file until the write completes.
                Using fs As New FileStream(fullResourcePath, mode, FileAccess.Write, FileShare.None)
                    fs.Write(uploadResourceRequest.Content, 0, uploadResourceRequest.Content.Length)
                End Using
            Catch ex As Exception
                Dim errorMsg As String = String.Format("An error occurred while writing a resource {0} to {1}: {2}", uploadResourceRequest.ResourceType, fullResourcePath, ex.Message)
                Throw New IOOperationException(errorMsg, ex)
            End Try

            Return uploadResourceResponse
        End Function
#End Region

        Private Shared Function IsUnderRoot(ByVal rootPath As String, ByVal candidatePath As String) As Boolean
            Dim fullRoot As String = Path.GetFullPath(rootPath)
            If Not fullRoot.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                fullRoot &= Path.DirectorySeparatorChar
            End If
            Return Path.GetFullPath(candidatePath).StartsWith(fullRoot, StringComparison.OrdinalIgnoreCase)
        End Function
    End Class
End Namespace
