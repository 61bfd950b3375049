' Numbers ten batch types 0 to 9; NONE is last at 9, so a zero default means ADJUSTMENT.
Namespace Enumerations.AccountingInfo
Public Enum BatchType
    ADJUSTMENT
    DEFERRED_POSTING
    DIRECT_POSTING
    ECOMMERCE
    EFT
    LOCKBOX
    RAPID_DEFERRED
    RAPID_DIRECT
    REFUND
    NONE
End Enum
End Namespace
