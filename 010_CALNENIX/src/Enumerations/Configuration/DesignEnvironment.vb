' Numbers BaseDevelopment 0, CustomDevelopment 1 and WebServer 2 in declared order.
Namespace Enumerations.Configuration
Public Enum DesignEnvironment
    BaseDevelopment
    CustomDevelopment
    WebServer
End Enum
End Namespace
