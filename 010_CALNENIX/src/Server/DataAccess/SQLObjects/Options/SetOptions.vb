Namespace Server.DataAccess.SQLObjects.Options

    ''' <summary>
    ''' SQL Server SET options. Each member is its own bit and its name is written into the SET
    ''' script as it stands (EnvironmentSettings.GenerateSqlScript).
    ''' </summary>
    <Flags()> _
    Public Enum SetOptions As Integer
        ANSI_NULLS = &H1
        ANSI_PADDING = &H2
        ANSI_WARNINGS = &H4
        ARITHABORT = &H8
        CONCAT_NULL_YIELDS_NULL = &H10
        QUOTED_IDENTIFIER = &H20
        ANSI_DEFAULTS = &H40
        ARITHIGNORE = &H80
        FMTONLY = &H100
        FORCEPLAN = &H200
        IMPLICIT_TRANSACTIONS = &H400
        NOCOUNT = &H800
        NOEXEC = &H1000
        NUMERIC_ROUNDABORT = &H2000
        PARSEONLY = &H4000
        REMOTE_PROC_TRANSACTIONS = &H8000
        SHOWPLAN_ALL = &H10000
        SHOWPLAN_TEXT = &H20000
        STATISTICS_IO = &H40000
        STATISTICS_PROFILE = &H80000
        STATISTICS_TIME = &H100000
        IDENTITY_INSERT = &H200000
    End Enum

    ''' <summary>
    ''' Default means "not set": EnvironmentSettings never stores it.
    ''' </summary>
    Public Enum SetOptionValue
        [Default] = 0
        [On] = 1
        Off = 2
    End Enum

End Namespace
