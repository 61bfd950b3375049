Namespace Core.Validation

    ''' <summary>
    ''' How serious an issue is. Info, Information and Informational are three spellings of one level.
    ''' </summary>
    Public Enum IssueSeverityEnum
        None = 0
        Info = 1
        Information = 1
        Informational = 1
        MustViewMessage = 2
        Warning = 3
        WarningMessage = 4
        [Error] = 5
        ErrorMessage = 6
        Disallow = 7
        Critical = 8
    End Enum

    ''' <summary>
    ''' The answer codes of an issue's responses. Issues may offer further codes cast from integers.
    ''' </summary>
    Public Enum StandardResponseEnum
        Yes = 1
        No = 2
    End Enum

End Namespace
