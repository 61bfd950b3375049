' Holds a single member, SHA1, with the value 0, so any default value is SHA1.
Namespace Enumerations.Encryption
Public Enum EncyryptionAlgorithms
    [SHA1]
End Enum
End Namespace
