Namespace Enumerations.Configuration
''' <summary>
''' Bracketed names reuse VB type keywords, while DateTime needs no brackets.
''' </summary>
Public Enum SettingsPropertyTypeEnum
    [String]
    [Boolean]
    [Integer]
    [Decimal]
    DateTime
End Enum
End Namespace
