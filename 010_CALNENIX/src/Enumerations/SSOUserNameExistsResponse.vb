' Numbers Exist 0, NotExist 1 and None 2, so a zero default reads as Exist.
Namespace Enumerations
Public Enum SSOUserNameExistsResponse
    Exist
    NotExist
    None
End Enum
End Namespace
