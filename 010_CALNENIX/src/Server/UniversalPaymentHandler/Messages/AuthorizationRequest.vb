Imports CALNENIX.Common
Imports CALNENIX.Server.DataObjects
Imports CALNENIX.Messaging.Authentication

Namespace Server.UniversalPaymentHandler.Messages
  ''' <summary>
  ''' Represents a request for authorizing a credit card.
  ''' </summary>
  <Serializable()>
  Public Class AuthorizationRequest
    Inherits Request

    ''' <summary>
    ''' Constant for this class. There is no setter, so callers cannot change it.
    ''' </summary>
    Public ReadOnly Property TransactionType As String
      Get
        Return "PRE-SALE"
      End Get
    End Property

  End Class

End Namespace
