' Environment setup step that makes a new ZeroClientDeliveryStrategy the message processor of the
' global delivery strategy container.
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging.Delivery

Namespace Transport.ZeroTransport

  Public Class ZeroClientDeliveryStrategySetupStrategy
    Implements IEnvironmentSetupStrategy

    Public Sub SetUp() Implements IEnvironmentSetupStrategy.SetUp
      ' Overwrites any processor that was set earlier.
      GlobalMessageDeliveryStrategyContainer.MessageProcessor = New ZeroClientDeliveryStrategy
    End Sub

  End Class
  
End Namespace
