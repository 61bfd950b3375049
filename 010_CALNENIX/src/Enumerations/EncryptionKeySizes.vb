' Gives its three members the values 128, 192 and 256 rather than 0 to 2.
Namespace Enumerations
Public Enum EncryptionKeySizes
    KEY_SIZE_128 = 128
    KEY_SIZE_192 = 192
    KEY_SIZE_256 = 256
End Enum
End Namespace
