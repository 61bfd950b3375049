' Numbers SHA1 0 and MD5 1, so the zero default is SHA1.
Namespace Enumerations
Public Enum EncyryptionAlgorithms
    [SHA1]
    [MD5]
End Enum
End Namespace
