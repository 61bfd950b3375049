' Numbers seven layer kinds 0 to 6, with All last at 6.
Namespace Enumerations.Configuration
Public Enum ConfigurationLayerType
    Base
    Custom
    Sandbox
    WebBase
    WebCustom
    WebSandbox
    [All]
End Enum
End Namespace
