' Numbers fifteen lookup kinds 0 to 14, SUBSYSTEM first and USER_ID last.
Namespace Enumerations
Public Enum BUSINESS_OBJECT_LOOKUPS
    SUBSYSTEM
    COUNTRY
    COMPANY
    LANGUAGE
    CURRENCY
    STATE
    ACCOUNT
    MEMBER_GROUP
    LEVEL_1
    PRODUCT
    RATE_STRUCTURE
    RATE_CODE
    QUERY_CATEGORY
    CASH_ACCOUNT
    USER_ID
End Enum
End Namespace
