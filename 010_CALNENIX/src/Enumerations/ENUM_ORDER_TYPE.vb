' Numbers four order kinds, from OPEN_ORDERS as 0 to PROFORMA_ORDERS as 3.
Namespace Enumerations
Public Enum ENUM_ORDER_TYPE
    OPEN_ORDERS
    ACTIVE_ORDERS
    RENEWAL_ORDERS
    PROFORMA_ORDERS
End Enum
End Namespace
