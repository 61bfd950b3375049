' Numbers four file targets, from ServerConfiguration as 0 to SensitiveCalnenixDataLevel2 as 3.
Namespace Enumerations.Encryption
Public Enum CalnenixEncryptionFiles
    ServerConfiguration
    UserConfiguration
    SensitiveCalnenixDataLevel1
    SensitiveCalnenixDataLevel2
End Enum
End Namespace
