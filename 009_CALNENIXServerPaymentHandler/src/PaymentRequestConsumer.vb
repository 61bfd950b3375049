' Serves payment request messages by passing each one to a payment handler chosen by name. The
' constructor builds a case-insensitive map from handler names to an assembly path and class name,
' taken from the configuration element. Each ProcessSync call looks up the request's handler and
' instantiates it with the request's handler and merchant tables. It then copies the shared
' request fields onto the handler, sets the fields for the matching request type, runs that
' transaction, and copies the handler's results into a Response. Only the name map is kept between
' calls.
Imports System.Xml
Imports CALNENIX.Messaging
Imports CALNENIX.Server.PaymentHandler.PaymentHandlerInterface
Imports CALNENIX.Server.UniversalPaymentHandler.Messages

''' <summary>
''' Hands the payment request messages to the payment handler named by the request: creates the
''' handler with the request's handler and merchant settings, copies the request onto it, runs the
''' transaction that matches the request type and answers its results as a Response.
''' </summary>
Public Class PaymentRequestConsumer
    Implements ISynchronousMessageProcessor

    ''' <summary>
    ''' Handler name (upper case) to { assembly path, class name }, from the PaymentHandler
    ''' elements under the setup strategy's element.
    ''' </summary>
    Private ReadOnly _handlers As New Dictionary(Of String, String())

    Public Sub New(handlers As XmlNode)
        For Each handler As XmlElement In handlers.SelectNodes("./PaymentHandler")
            ' Names are upper-cased so that lookups ignore case. A later PaymentHandler element
            ' with the same name replaces an earlier one, and a missing Path or Class attribute is
            ' stored as an empty string, since GetAttribute returns that for absent attributes.
            _handlers(handler.GetAttribute("Name").ToUpper()) = New String() {handler.GetAttribute("Path"), handler.GetAttribute("Class")}
        Next
    End Sub

    Public Function ProcessSync(message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
        ' Any message that is not a Request fails here with an InvalidCastException.
        Dim request As Request = DirectCast(message, Request)
        Dim handlerClass As String() = Nothing
        ' Both sides are upper-cased, so a request naming "abc" finds a handler configured as
        ' "ABC". An unknown name is reported as a configuration error before any handler is
        ' created.
        If Not _handlers.TryGetValue(request.PaymentHandler.ToUpper(), handlerClass) Then
            Throw New ApplicationSettings.InvalidConfigurationException(String.Format("No payment handler named ""{0}"" is configured.", request.PaymentHandler))
        End If
        ' The instance must implement IUniversalPaymentHandler, or the DirectCast throws
        ' InvalidCastException.
        Dim handler As IUniversalPaymentHandler = DirectCast([Shared].Algorithms.GeneralUtilityFunctions.InstantiateClassInstance(handlerClass(0), handlerClass(1), request.htPaymentHandler, request.htMerchant), IUniversalPaymentHandler)

        ' These fields are set for every request type, before the transaction branch, so each
        ' transaction method sees the customer, card, amount and reference data.
        handler.CustomerFirstName = request.CustomerFirstName
        handler.CustomerLastName = request.CustomerLastName
        handler.CustomerStreetLine1 = request.CustomerStreetLine1
        handler.CustomerStreetLine2 = request.CustomerStreetLine2
        handler.CustomerCity = request.CustomerCity
        handler.CustomerState = request.CustomerState
        handler.CustomerPostalCode = request.CustomerPostalCode
        handler.CustomerCountry = request.CustomerCountry
        handler.CustomerEMail = request.CustomerEMail
        handler.CustomerPhone = request.CustomerPhone
        handler.CustomerIPAddress = request.CustomerIPAddress
        handler.CreditCardNumber = request.CreditCardNumber
        handler.CreditCardExpMonth = request.CreditCardExpMonth
        handler.CreditCardExpYear = request.CreditCardExpYear
        handler.CreditCardCVV = request.CreditCardCVV
        handler.TransactionCurrency = request.TransactionCurrency
        handler.TransactionAmount = request.TransactionAmount
        handler.OriginalRequestToken = request.OriginalRequestToken
        handler.TokenizeSale = request.TokenizeSale
        handler.CardType = request.CardType
        handler.IsPaypalSelected = request.IsPaypalSelected
        handler.PaypalToken = request.PaypalToken
        handler.PaypalPayorId = request.PaypalPayorId
        handler.PaypalTransactionId = request.PaypalTransactionId
        handler.MerchantLogon = request.MerchantLogon
        handler.CalnenixReferenceCode = request.CalnenixReferenceCode
        handler.CalnenixCustomerIDReference = request.CalnenixCustomerIDReference
        handler.CalnenixOrderNoReference = request.CalnenixOrderNoReference
        handler.CalnenixUser = request.CalnenixUser
        handler.ExtendedData = request.ExtendedData

        ' The first matching TypeOf test wins, so a request type that derives from another listed
        ' type would take the earlier branch. Each branch sets only its own extra fields, such as
        ' AuthReference for settlement or CaptureReference for credit, before calling its
        ' transaction method. A request type not listed here runs no transaction, but it still
        ' gets a Response built from whatever the handler holds.
        If TypeOf request Is AuthorizationRequest Then
            handler.AuthorizeTransaction()
        ElseIf TypeOf request Is SettlementRequest Then
            handler.AuthReference = DirectCast(request, SettlementRequest).AuthReference
            handler.SettleTransaction()
        ElseIf TypeOf request Is CreditRequest Then
            handler.CaptureReference = DirectCast(request, CreditRequest).CaptureReference
            handler.CreditTransaction()
        ElseIf TypeOf request Is ManualAuthorizationRequest Then
            With DirectCast(request, ManualAuthorizationRequest)
                handler.AuthReference = .AuthReference
                handler.VerbalAuthorizationCode = .VerbalAuthorizationCode
            End With
            handler.ManualAuthorizeTransaction()
        ElseIf TypeOf request Is VoidAuthorizationRequest Then
            handler.AuthReference = DirectCast(request, VoidAuthorizationRequest).AuthReference
            handler.VoidAuthorizedTransaction()
        ElseIf TypeOf request Is RecurringBillingRequest Then
            With DirectCast(request, RecurringBillingRequest)
                handler.Action = .Action
                handler.ProfileName = .ProfileName
                handler.InstallmentBeginDate = .InstallmentBeginDate
                handler.PayPeriod = .PayPeriod
                handler.Term = .Term
                handler.OptinalTransaction = .OptinalTransaction
                handler.OptinalTransactionAmount = .OptinalTransactionAmount
                handler.OriginalTransactionReference = .OriginalTransactionReference
            End With
            handler.RecurringBillingTransaction()
        ElseIf TypeOf request Is ReferenceTransactionRequest Then
            With DirectCast(request, ReferenceTransactionRequest)
                handler.ProfileID = .ProfileID
                handler.ReferenceTransactionType = .ReferenceTransactionType
            End With
            handler.ReferenceTransaction()
        ElseIf TypeOf request Is CustomerProfileRequest Then
            ' Customer profile, inquiry and account verification requests each pass only the
            ' original transaction reference beyond the shared fields.
            handler.OriginalTransactionReference = DirectCast(request, CustomerProfileRequest).OriginalTransactionReference
            handler.CustomerProfileTransaction()
        ElseIf TypeOf request Is InquireRequest Then
            handler.OriginalTransactionReference = DirectCast(request, InquireRequest).OriginalTransactionReference
            handler.InquiryTransaction()
        ElseIf TypeOf request Is eCheckAuthorizationRequest Then
            ' The eCheck branch adds bank account, check and identity fields on top of the card
            ' fields already copied above.
            With DirectCast(request, eCheckAuthorizationRequest)
                handler.RoutingNumber = .RoutingNumber
                handler.AccountNumber = .AccountNumber
                handler.AccountType = .AccountType
                handler.CheckNumber = .CheckNumber
                handler.CheckType = .CheckType
                handler.DriverLicenseNumber = .DriverLicenseNumber
                handler.DriverLicenseStateCode = .DriverLicenseStateCode
                handler.SSN = .SSN
                handler.BirthDate = .BirthDate
            End With
            handler.eCheckTransaction()
        ElseIf TypeOf request Is AccountVerificationRequest Then
            handler.OriginalTransactionReference = DirectCast(request, AccountVerificationRequest).OriginalTransactionReference
            handler.AccountVerificationTransaction()
        End If

        ' Results are read only after the transaction call, so they reflect what the handler set
        ' during it. Handler-specific extra results travel through SetAdditionalResponses.
        Dim response As New Response()
        response.AuthorizationCode = handler.AuthorizationCode
        response.TransactionReference = handler.TransactionReference
        response.ResponseCode = handler.ResponseCode
        response.ResponseMessage = handler.ResponseMessage
        response.AVSResponseCode = handler.AVSResponseCode
        response.CVVResponseCode = handler.CVVResponseCode
        response.ZIPResponseCode = handler.ZIPResponseCode
        response.AuthorizationTime = handler.AuthorizationTime
        response.AuthorizationTimeTaken = handler.AuthorizationTimeTaken
        response.AuthorizationLog = handler.AuthorizationLog
        response.TransactionStatus = handler.TransactionStatus
        response.ProcessorReconciliationID = handler.ProcessorReconciliationID
        response.RequestToken = handler.RequestToken
        response.ProcessorResponseCode = handler.ProcessorResponseCode
        response.ProcessorResponseMessage = handler.ProcessorResponseMessage
        response.SetAdditionalResponses(handler.GetAdditionalResponses())
        Return response
    End Function

End Class
