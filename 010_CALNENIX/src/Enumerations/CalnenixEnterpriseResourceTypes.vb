' Numbers five resource types, from CACHE_SERVER as 0 to USER_INTERFACE as 4.
Namespace Enumerations
Public Enum CalnenixEnterpriseResourceTypes
    CACHE_SERVER
    APPLICATION_SERVER
    INTERFACE_SERVER
    TRS_PROCESS
    USER_INTERFACE
End Enum
End Namespace
