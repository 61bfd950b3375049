' Numbers PRODUCTS 0, ACCOUNTS 1 and CUSTOMER 2 in declared order.
Namespace Enumerations
Public Enum ShowLookupUsingEnum
    PRODUCTS
    ACCOUNTS
    CUSTOMER
End Enum
End Namespace
