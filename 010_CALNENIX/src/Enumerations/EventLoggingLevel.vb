Namespace Enumerations
''' <summary>
''' None is 0, so a level that was never assigned is None.
''' </summary>
Public Enum EventLoggingLevel
    None 'disables all logging
    Normal
    Verbose
End Enum
End Namespace
