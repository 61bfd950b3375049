' A request for an eCheck authorization, adding bank account, check and identity fields to the
' shared Request base.
Imports CALNENIX.Common
Namespace Server.UniversalPaymentHandler.Messages
  ''' <summary>
  ''' Represents a request for authorizing an eCheck.
  ''' </summary>
  <Serializable()>
  Public Class eCheckAuthorizationRequest
    Inherits Request

    ''' <summary>
    ''' Read-only with no setter, so every instance reports ECHECK.
    ''' </summary>
    Public ReadOnly Property TransactionType As String
      Get
        Return "ECHECK"
      End Get
    End Property

    Public Property RoutingNumber As String
    Public Property AccountNumber As String
    Public Property AccountType As String
    Public Property CheckNumber As String
    Public Property CheckType As String
    Public Property DriverLicenseNumber As String
    Public Property DriverLicenseStateCode As String
    Public Property SSN As String
    ''' <summary>
    ''' Date is a value type, so this holds Date.MinValue, not Nothing, when never set.
    ''' </summary>
    Public Property BirthDate As Date

  End Class

End Namespace
