' Declares two enums of two members each: a direction, Pull 0 or Push 1, and a type, Merge 0 or
' Replace 1.
Namespace Enumerations.Configuration
Public Enum SettingsMergeDirectionEnum
    Pull
    Push
End Enum
Public Enum SettingsMergeTypeEnum
    Merge
    Replace
End Enum
End Namespace
