Namespace Transport.Encryption
  
  ''' <summary>
  ''' Defines with respect to types of Encryption routines supported.
  ''' </summary>
  Public Enum Symmetric_Algorithms

    ''' <summary>
    ''' As the only member, this is also the default value (0).
    ''' </summary>
    Rijndael


  End Enum

End Namespace
