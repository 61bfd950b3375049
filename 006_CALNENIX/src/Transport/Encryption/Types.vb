' Request and response kinds for the encryption transport; both enums are marked serializable.
Imports System

Namespace Transport.Encryption


<Serializable()> _
Public Enum TypeOfRequest
  RequestRSAPublicKey
  Data
End Enum


<Serializable()> _
Public Enum TypeOfResponse
  Data
  RSAPublicKey
  Exception
End Enum

End Namespace
