Namespace Security

  ''' <summary>
  ''' Marks a token that identifies a seat to the application server.
  ''' </summary>
  Public Interface IAccessToken
  End Interface

End Namespace
