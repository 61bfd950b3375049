' Handles a merge request whose data table lists, row by row, a file in a duplicate customer
' folder and a retain folder, and moves each file into the retain folder under the same upload
' root. ProcessSync first has ValidateMergeData check that the table exists and has the six
' required columns, and processes rows only if that check returns no text. Each row's upload root
' name is resolved to a folder through ServerResourceServices.GetRootPath. Both paths are then
' confined to that root by IsUnderRoot, and MoveFile does the move. The outcome is written back
' into the same table, which is returned as the response's ResultData.
Imports System.Text
Imports System.IO

Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Diagnostics
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.BusinessMessages.FileUploadDownload
Imports CALNENIX.Server.Implementation

Namespace FileUploadDownload
    ''' <summary>
    ''' Takes passed data from caller and tries to merge documents.
    ''' </summary>
    ''' <remarks></remarks>
    Public Class MergeResourcesRequestConsumer
        Implements ISynchronousMessageProcessor

        Public Function ProcessSync(ByVal message As CALNENIX.Messaging.IMessage) As CALNENIX.Messaging.IMessage Implements CALNENIX.Messaging.ISynchronousMessageProcessor.ProcessSync
            Dim oMergeResourceRequest As MergeResourcesRequest = DirectCast(message, MergeResourcesRequest)
            Dim oMergeResourceResponse As New MergeResourcesResponse
            Dim strErrorMessage As String = String.Empty
            Dim strRootPath As String
            Dim strDuplicatePath As String = String.Empty
            Dim strRetainPath As String = String.Empty
            Dim strDirectoryPath As String = String.Empty
            Dim oEachRow As DataRow
            Dim eUploadRoot As UploadResourceType

            ' Check preliminary whether all data are provided.
            Dim oMergeData As DataTable = oMergeResourceRequest.MergeData
            ' Any non-empty result means the table is missing or lacks a column. In that case no
            ' row is touched, and the same table, which may be Nothing, is still returned with the
            ' error text.
            strErrorMessage = ValidateMergeData(oMergeData)

            If Not String.IsNullOrEmpty(strErrorMessage) Then
                oMergeResourceResponse.ErrorMessage = strErrorMessage
            Else
                ' Check whether data table contains two columns
                ' If these columns doesn't exist, just add it.
                ' Merged value can be one of the following value only:
                '   'Y'   :   Merging successful.
                '   'N'   :   Not merged.
                If Not oMergeData.Columns.Contains("MERGED") Then
                    ' The columns are added to the caller's own table, so the returned ResultData
                    ' carries the per-row outcome. An existing column of that name is reused as it
                    ' is.
                    oMergeData.Columns.Add("MERGED", GetType(String))
                End If

                ' COMMENTS : Holds the error message of a row that could not be merged.
                If Not oMergeData.Columns.Contains("COMMENTS") Then
                    oMergeData.Columns.Add("COMMENTS", GetType(String))
                End If


                ' strErrorMessage is assigned in every branch below before it is read, so one
                ' row's failure does not carry over to the next row.
                For Each oEachRow In oMergeData.Rows
                    ' The UPLOAD_ROOT text must parse as an UploadResourceType name or numeric
                    ' value, and the match is case-sensitive. Otherwise the row is marked not
                    ' merged without touching the file system.
                    If [Enum].TryParse(oEachRow("UPLOAD_ROOT").ToString(), eUploadRoot) Then
                        ' GetRootPath can throw InvalidResourcePathException, which is not caught
                        ' here. It ends the whole request, and rows already moved stay moved.
                        strRootPath = ServerResourceServices.GetRootPath(ServerUtilityFunctions.FetchSeatInformationFromMessage(CType(oMergeResourceRequest, IMessage)), eUploadRoot)

                        ' Move all files.
                        ' Validate if directory exists or empty.
                        strDuplicatePath = Path.Combine(strRootPath, oEachRow("DUPLICATE_CUSTOMER_FOLDER").ToString(), oEachRow("DUPLICATE_CUSTOMER_FILE_NAME").ToString())
                        ' Path.Combine returns its last rooted argument unchanged, so an absolute
                        ' folder value in a row would replace the root. The IsUnderRoot checks
                        ' below reject such paths, and also any path that climbs out of the root
                        ' with '..'.
                        strRetainPath = Path.Combine(strRootPath, oEachRow("RETAIN_CUSTOMER_FOLDER").ToString())
                        If IsUnderRoot(strRootPath, strDuplicatePath) AndAlso IsUnderRoot(strRootPath, strRetainPath) Then
                            strErrorMessage = MoveFile(strDuplicatePath, strRetainPath)
                        Else
                            strErrorMessage = "Folder or file name is not within the upload root."
                        End If
                    Else
                        strErrorMessage = "Upload Root is not correct."
                    End If

                    ' A successful row gets only MERGED = 'Y', and its COMMENTS cell keeps
                    ' whatever value it already had.
                    If String.IsNullOrEmpty(strErrorMessage) Then
                        oEachRow("MERGED") = "Y"
                    Else
                        oEachRow("MERGED") = "N"
                        oEachRow("COMMENTS") = strErrorMessage
                    End If
                Next
            End If

            oMergeResourceResponse.ResultData = oMergeData
            Return oMergeResourceResponse
        End Function

        ''' <summary>
        ''' Validates data table, if data table doesn't contain required columns,
        ''' create string stating which columns are missing.
        ''' </summary>
        ''' <returns>String stating required values are missing.</returns>
        ''' <remarks></remarks>
        Private Function ValidateMergeData(ByVal oData As DataTable) As String
            ' Each missing column adds its own line, so the caller sees every gap at once. An
            ' empty result means the table passed.
            Dim strBuild As New StringBuilder

            If oData Is Nothing Then
                strBuild.AppendLine("Input parameter 'MergeData' is not provided.")
            Else
                If Not oData.Columns.Contains("TRANSFER_ID") Then
                    strBuild.AppendLine("Input data table does not contain column 'TRANSFER_ID'.")
                End If

                If Not oData.Columns.Contains("ORIGINAL_DOC_ID") Then
                    strBuild.AppendLine("Input data table does not contain column 'ORIGINAL_DOC_ID'.")
                End If

                If Not oData.Columns.Contains("DUPLICATE_CUSTOMER_FOLDER") Then
                    strBuild.AppendLine("Input data table does not contain column 'DUPLICATE_CUSTOMER_FOLDER'.")
                End If

                If Not oData.Columns.Contains("DUPLICATE_CUSTOMER_FILE_NAME") Then
                    strBuild.AppendLine("Input data table does not contain column 'DUPLICATE_CUSTOMER_FILE_NAME'.")
                End If

                If Not oData.Columns.Contains("RETAIN_CUSTOMER_FOLDER") Then
                    strBuild.AppendLine("Input data table does not contain column 'RETAIN_CUSTOMER_FOLDER'.")
                End If

                If Not oData.Columns.Contains("UPLOAD_ROOT") Then
                    strBuild.AppendLine("Input data table does not contain column 'UPLOAD_ROOT'.")
                End If
            End If

            Return strBuild.ToString
        End Function

        Private Shared Function IsUnderRoot(ByVal strRoot As String, ByVal strCandidate As String) As Boolean
            Try
                ' GetFullPath resolves '.' and '..' segments before the prefix test, so
                ' 'root\a\..\..\x' is judged by where it really lands. Any exception it raises,
                ' such as one for invalid characters, is treated as outside the root.
                Dim strFullRoot As String = Path.GetFullPath(strRoot)
                ' The trailing separator stops a sibling folder that shares the prefix from
                ' passing. With root 'C:\Up', the path 'C:\Upload\f' does not start with 'C:\Up\'
                ' and is rejected. The comparison ignores case.
                If Not strFullRoot.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                    strFullRoot &= Path.DirectorySeparatorChar
                End If
                Return Path.GetFullPath(strCandidate).StartsWith(strFullRoot, StringComparison.OrdinalIgnoreCase)
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Returns an empty string on success or the error text on failure. The file keeps its name
        ''' and lands directly inside the destination folder, which is created when absent.
        ''' </summary>
        Private Function MoveFile(ByVal strSourceFullPath As String, ByVal strDestinationPath As String) As String
            Dim strErrorMsg As String = String.Empty

            If String.IsNullOrEmpty(strSourceFullPath) Then
                strErrorMsg = "Source File Name is empty."
            ElseIf String.IsNullOrEmpty(strDestinationPath) Then
                strErrorMsg = "Destination Path is empty."
            ElseIf Not File.Exists(strSourceFullPath) Then
                strErrorMsg = "Source File does not exist."
            End If

            If String.IsNullOrEmpty(strErrorMsg) Then
                Try
                    If Not Directory.Exists(strDestinationPath) Then
                        Directory.CreateDirectory(strDestinationPath)
                    End If

                    ' File.Move throws if a file of the same name already exists at the
                    ' destination. The exception text is returned and ends up in the row's
                    ' COMMENTS.
                    File.Move(strSourceFullPath, Path.Combine(strDestinationPath, Path.GetFileName(strSourceFullPath)))

                    Try
                        ' Directory.Delete without recursion removes only an empty folder, so the
                        ' duplicate folder disappears once its last file has moved. A failure here
                        ' leaves the returned result empty.
                        Directory.Delete(Path.GetDirectoryName(strSourceFullPath))
                    Catch ex As Exception
                        ' Do nothing.
                        ' The source directory may not be empty.
                    End Try
                Catch ex As Exception
                    strErrorMsg = ex.Message()

                    DiagnosticsServices.DiagnosticsLogging.[Error](DiagnosticsEventCategory.Uploading, ex,
                        "A file '{0}' could not be moved to '{1}'.",
                        strSourceFullPath, strDestinationPath)
                End Try
            End If

            Return strErrorMsg
        End Function
    End Class
End Namespace
