Namespace Enumerations
''' <summary>
''' Brackets escape VB keywords, and the members take values 0 to 5 in the order declared.
''' </summary>
Public Enum AccessModifiers
    [Private]
    [Public]
    [Friend]
    [Protected]
    [ProtectedFriend]
    Read
End Enum
End Namespace
