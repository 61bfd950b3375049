' Numbers seven configuration event kinds 0 to 6; the brackets let Exception serve as a name.
Namespace Enumerations.Configuration
Public Enum ConfigurationEventType
    Request
    CacheHit
    CacheMiss
    SourceMiss
    SourceHit
    Processing
    [Exception]
End Enum
End Namespace
