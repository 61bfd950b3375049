' Numbers four encodings 0 to 3 in the order ASCII, UTF7, UTF8 and UNICODE.
Namespace Enumerations.Encryption
Public Enum EncryptionEncoding
    ENCODING_ASCII
    ENCODING_UTF7
    ENCODING_UTF8
    ENCODING_UNICODE
End Enum
End Namespace
