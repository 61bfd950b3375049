' Numbers four creation methods, from DA_QRY as 0 to MERGE_LISTS as 3.
Namespace Enumerations.MarketingInfo
Public Enum CreationMethodCode
    DA_QRY
    LIST_IMPORT
    CUS_IMPORT
    MERGE_LISTS
End Enum
End Namespace
