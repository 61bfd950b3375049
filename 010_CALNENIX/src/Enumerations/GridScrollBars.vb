' Assigns None 0, Horizontal 1, Vertical 2, Both 3 (that is, 1 Or 2) and Automatic 4.
Namespace Enumerations
Public Enum GridScrollbars
    None = 0
    Horizontal = 1
    Vertical = 2
    Both = 3
    Automatic = 4
End Enum
End Namespace
