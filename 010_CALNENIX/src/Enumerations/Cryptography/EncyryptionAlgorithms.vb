' Numbers SHA1 0, MD5 1 and TripleDES 2, with the names bracketed as written.
Namespace Enumerations.Cryptography
Public Enum EncyryptionAlgorithms
    [SHA1]
    [MD5]
    [TripleDES]
End Enum
End Namespace
