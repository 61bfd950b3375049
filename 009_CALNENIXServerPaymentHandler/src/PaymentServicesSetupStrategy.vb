Imports System.Xml
Imports CALNENIX.Server.UniversalPaymentHandler.Messages

''' <summary>
''' Registers the payment request consumer for every payment request message. Its SetupStrategy
''' element lists the handlers a request may name, e.g.
''' &lt;PaymentHandler Name="JETPAY" Path="CALNENIX.Server.PaymentHandler.dll" Class="CALNENIX.Server.PaymentHandler.JetPay" /&gt;.
''' </summary>
Public Class PaymentServicesSetupStrategy
    Implements ExecutionEnvironment.IConfigurableSetupStrategy

    Public Sub SetUp(xmlNode As XmlNode) Implements ExecutionEnvironment.IConfigurableSetupStrategy.SetUp
        Dim paymentConsumer As New PaymentRequestConsumer(xmlNode)
        For Each requestType As Type In New Type() {GetType(AuthorizationRequest), GetType(SettlementRequest), GetType(CreditRequest),
                GetType(ManualAuthorizationRequest), GetType(VoidAuthorizationRequest), GetType(RecurringBillingRequest),
                GetType(ReferenceTransactionRequest), GetType(CustomerProfileRequest), GetType(InquireRequest),
                GetType(eCheckAuthorizationRequest), GetType(AccountVerificationRequest)}
            Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategy.Instance.Associate(paymentConsumer, requestType.FullName)
        Next
    End Sub

End Class
