Namespace Security.Network

  ''' <summary>
  ''' Defines the interface of Milerel user token, which carries the salt and seat information of a user.
  ''' </summary>
  Public Interface IMilerelUserToken

    ''' <summary>
    ''' Both members are read-write, so implementers must support setting them.
    ''' </summary>
    Property SaltID As Integer
    Property SeatInformation As SeatInformation

  End Interface

End Namespace
