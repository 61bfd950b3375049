' Answers whether a named resource exists under the upload root for the request's resource type.
' The root comes from ServerResourceServices.GetRootPath, and the relative folder and resource
' name are appended to it. The answer is true only if the combined path stays inside the root and
' names an existing file. A path error is logged as a warning and leaves the response at its
' default value.
Imports System.IO
Imports CALNENIX.Diagnostics
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Server.BusinessMessages.FileUploadDownload
Imports CALNENIX.Server.Implementation

Namespace FileUploadDownload
    Public Class ResourceExistRequestConsumer
        Implements ISynchronousMessageProcessor

#Region "ISynchronousMessageProcessor Members"
        Public Function ProcessSync(ByVal message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
            Dim resourceExistRequest As ResourceExistRequest = DirectCast(message, ResourceExistRequest)
            Dim resourceExistResponse As New ResourceExistResponse
            ' GetRootPath sits outside the Try. A missing or unusable root therefore propagates as
            ' InvalidResourcePathException instead of producing a false answer.
            Dim rootPath As String = ServerResourceServices.GetRootPath(ServerUtilityFunctions.FetchSeatInformationFromMessage(CType(resourceExistRequest, IMessage)), resourceExistRequest.ResourceType)
            Dim fullResourcePath As String = String.Empty

            Try
                fullResourcePath = Path.Combine(rootPath, resourceExistRequest.FullRelativeName)
                fullResourcePath = Path.Combine(fullResourcePath, resourceExistRequest.ResourceName)

                ' AndAlso skips File.Exists when the path leaves the root, for example when
                ' ResourceName is '..\..\x'.
                resourceExistResponse.resourceExist = IsUnderRoot(rootPath, fullResourcePath) AndAlso File.Exists(fullResourcePath)
            Catch ex As Exception
                DiagnosticsServices.DiagnosticsLogging.Warn(DiagnosticsEventCategory.Uploading, "A file {0} could not be deleted, probably because it does not exist. This type of errors are ignored.", fullResourcePath)
            End Try

            Return resourceExistResponse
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
