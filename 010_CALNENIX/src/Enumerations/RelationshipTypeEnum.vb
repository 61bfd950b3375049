' Gives ParentChild the value 0, which is the default, and ChildParent the value 1.
Namespace Enumerations
Public Enum RelationshipTypeEnum
    ParentChild
    ChildParent
End Enum
End Namespace
