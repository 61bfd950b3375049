' Numbers six lookups, from SUBSYSTEMS as 0 to APP_COUNTRY as 5, in declared order.
Namespace Enumerations
Public Enum SQL_LOOKUPS
    SUBSYSTEMS
    YES_NO
    SEC_APPLICATION
    APP_ORGANIZATION
    APP_ORG_UNIT
    APP_COUNTRY
End Enum
End Namespace
