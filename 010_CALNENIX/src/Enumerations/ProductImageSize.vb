' Gives Large the value 0, which is the default, and Small the value 1.
Namespace Enumerations
Public Enum ProductImageSize
    [Large]
    [Small]
End Enum
End Namespace
