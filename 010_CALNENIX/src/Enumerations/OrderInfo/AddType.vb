' Numbers four add kinds, from ParentProduct as 0 to StandingOrderComponent as 3.
Namespace Enumerations.OrderInfo
Public Enum AddType
    ParentProduct
    SubProduct
    ComponentProduct
    StandingOrderComponent
End Enum
End Namespace
