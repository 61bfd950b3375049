' Lists the categories that tag each diagnostics log message, passed as the Category argument of
' the IDiagnosticsLogging methods. Each member has an explicit Integer value, running from 0 to 27
' without gaps.
Namespace Diagnostics

  ''' <summary>
  ''' This is the set of the Categories used by CALNENIX Logging Diagnostics.
  ''' </summary>
  Public Enum DiagnosticsEventCategory As Integer
    ''' <summary>
    ''' Explicit values keep each category's number fixed even if members are reordered or new ones
    ''' are inserted.
    ''' </summary>
    CalnenixApplicationServerService = 0
    CalnenixGlobalErrorHandler = 1
    CalnenixDiagnostics = 2
    UIFramework_Command = 3
    UIFramework_Forms = 4
    UIFramework_Designer = 5
    CalnenixOldDataAccess_DataManager = 6
    Messaging = 7
    WebServices = 8
    ResourceStorage = 9
    LowLevelRemoting = 10
    Environment = 11
    UnitTest = 12
    Database = 13
    Configuration = 14
    Security = 15
    FileUploadDownload = 16
    PasskeyRequestResponse = 17
    GenericTracing = 18
    Other = 19
    Application = 20
    Cache = 21
    WarningEvents = 22
    SecuredSystem = 23
    DataAccess = 24
    Uploading = 25
    ServerFunctionality = 26
    Infrastructure = 27
  End Enum

End Namespace
