' Numbers DefaultImage 0, AlternateImage1 1 and AlternateImage2 2.
Namespace Enumerations
Public Enum ProductImageType
    DefaultImage
    [AlternateImage1]
    [AlternateImage2]
End Enum
End Namespace
