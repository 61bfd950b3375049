' Maps each member to 128, 192 or 256, so a cast gives that number.
Namespace Enumerations.Encryption
Public Enum EncryptionKeySizes
    KEY_SIZE_128 = 128
    KEY_SIZE_192 = 192
    KEY_SIZE_256 = 256
End Enum
End Namespace
