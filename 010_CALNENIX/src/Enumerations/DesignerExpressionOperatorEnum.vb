' Numbers And 0 and Or 1; the brackets escape the VB operator keywords.
Namespace Enumerations
Public Enum DesignerExpressionOperatorEnum
    [And]
    [Or]
End Enum
End Namespace
