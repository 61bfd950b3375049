' Numbers TREE 0, LISTBAR 1 and EXPLORER_BAR 2 in declared order.
Namespace Enumerations
Public Enum MENU_STYLES
    TREE
    LISTBAR
    EXPLORER_BAR
End Enum
End Namespace
