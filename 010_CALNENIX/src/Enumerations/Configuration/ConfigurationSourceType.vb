' Numbers three source kinds: FileSystemFolder 0, FileSystemFile 1 and EmbeddedResource 2.
Namespace Enumerations.Configuration
Public Enum ConfigurationSourceType
    FileSystemFolder
    FileSystemFile
    EmbeddedResource
End Enum
End Namespace
