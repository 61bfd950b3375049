Namespace Server.BusinessMessages.PublishingServices

    ''' <summary>
    ''' Which designer published a screen; decides the folder it is stored in.
    ''' </summary>
    Public Enum PublishingSourceType
        WinForms = 0
        Web = 1
        WebDll = 2
        LayoutDesigner = 3
        Other = 4
    End Enum

    ''' <summary>
    ''' The kind of screen file uploaded; its name is the file extension.
    ''' </summary>
    Public Enum ScreenFileType
        dll = 0
        ruleapp = 1
        xml = 2
    End Enum

End Namespace
