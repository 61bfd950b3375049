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
    ' the name the client's login strategy reads its settings with
    Application = [String]
End Enum
End Namespace
