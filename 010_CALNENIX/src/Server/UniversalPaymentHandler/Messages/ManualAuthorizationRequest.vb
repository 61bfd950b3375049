Imports CALNENIX.Common
Namespace Server.UniversalPaymentHandler.Messages
  ''' <summary>
  ''' Represents a request for manually authorizing a credit card.
  ''' </summary>
  <Serializable()>
  Public Class ManualAuthorizationRequest
    Inherits Request


    ''' <summary>
    ''' Always MANUAL-AUTH. With no setter, only the class fixes this value.
    ''' </summary>
    Public ReadOnly Property TransactionType As String
      Get
        Return "MANUAL-AUTH"
      End Get
    End Property
        Public Property AuthReference As String
        Public Property VerbalAuthorizationCode As String

    End Class

End Namespace
