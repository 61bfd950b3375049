Namespace Server.BusinessMessages.FileUploadDownload

    ''' <summary>
    ''' The upload root a resource lives under. The member name is the Name of an
    ''' UploadRoots/UploadRoot element of the server's installation config and the text of the
    ''' UPLOAD_ROOT column.
    ''' </summary>
    Public Enum UploadResourceType
        Images = 0
        Documents = 1
    End Enum

End Namespace
