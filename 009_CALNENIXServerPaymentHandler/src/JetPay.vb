' Implements the generic payment handler interface on top of the JetCom client. Callers set
' customer, card, check and reference properties, call one transaction method, then read the
' status, codes and log back from the same object. Each transaction method first marks the status
' FAILED and builds a new JetCom with its gateway transaction type and IDs. It then fills the
' request through FillValues (card, check and billing data, which calls FillMerchantAndConnection
' itself) or through FillMerchantAndConnection alone for capture, void and inquiry. A non-empty
' string from those fillers stops the call before ExecuteTransaction. Otherwise the call is timed
' and ProcessResponse sets SUCCESS only for action code 000, which the AVS and CVV rejection lists
' can turn back to FAILED.
Imports JetComNet
Imports CALNENIX.Server.PaymentHandler.PaymentHandlerInterface
Imports CALNENIX.Common
Imports CALNENIX.Enumerations
Imports CALNENIX.Server
Imports System.Data

''' <summary>
''' One instance carries one request's inputs and, after a transaction method returns, that
''' request's results. Configuration is read once in the constructor, and the fields below are
''' shared by every transaction method. Calling a second method on the same object reuses the
''' earlier inputs and any state FillValues changed.
''' </summary>
Public Class JetPay
    Implements IUniversalPaymentHandler

    ''' <summary>
    ''' Set only by FillValues, and only when POS track data is present. It is True when the
    ''' decrypted track contains the card number. FillMerchantAndConnection reads it to force the
    ''' RETAIL industry type, and FillValues reads it to send track data instead of keyed card
    ''' fields. Without track data it keeps its previous value, which starts False.
    ''' </summary>
    Private _cardPresent As Boolean
    Private _CustomerFirstName As String
    Private _CustomerLastName As String
    Private _CustomerStreetLine1 As String
    Private _CustomerStreetLine2 As String
    Private _CustomerCity As String
    Private _CustomerState As String
    Private _CustomerPostalCode As String
    Private _CustomerCountry As String
    Private _CustomerEMail As String
    Private _CustomerPhone As String
    Private _CustomerIPAddress As String
    Private _ServerIPAddress As String

    ''' <summary>
    ''' The number and the CVV are kept exactly as they were set. Their property getters decrypt
    ''' them with TripleDES on every read, so these fields hold the encrypted form the caller
    ''' supplied.
    ''' </summary>
    Private _creditCardNumber As String
    Private _creditCardExpMonth As String
    Private _creditCardExpYear As String
    Private _creditCardCVV As String

    Private _TransactionCurrency As String
    Private _transactionAmount As Decimal
    Private _TokenizeSale As Boolean

    Private _routingNumber As String
    Private _accountNumber As String
    Private _accountType As String
    Private _checkNumber As String
    Private _checkType As String

    Private _driverLicenseNumber As String
    Private _driverLicenseStateCode As String
    Private _ssn As String
    Private _birthDate As Date
    Private _MerchantLogon As String


    ''' <summary>
    ''' Supplied through write-only properties. SettleTransaction and VoidAuthorizedTransaction send
    ''' _AuthReference as the gateway transaction ID. ManualAuthorizeTransaction sends it as the
    ''' original ID, together with the verbal approval code.
    ''' </summary>
    Private _AuthReference As String
    Private _VerbalAuthorizationCode As String
    Private _CaptureReference As String

    Private _CalnenixReferenceCode As String
    Private _calnenixCustomerIDReference As String
    Private _calnenixOrderNoReference As String

    Private _CalnenixUser As String
    Private _originalrequestToken As String
    Private _originalTransactionReference As String

    ''' <summary>
    ''' Recurring-billing inputs that RecurringBillingTransaction copies straight onto the
    ''' connection. _ProfileID also serves as the stored-card token for credit and reference
    ''' authorizations.
    ''' </summary>
    Private _Action As String
    Private _ProfileID As String
    Private _ProfileName As String
    Private _InstallmentBeginDate As String
    Private _PayPeriod As String
    Private _Term As Integer
    Private _OptinalTransaction As String
    Private _OptinalTransactionAmount As Decimal
    Private _ReferenceTransactionType As String



    ''' <summary>
    ''' Result fields. FillAuthorizationInformation writes most of them on an approved response,
    ''' ProcessResponse writes the message on a decline, and AuthorizeAVS or AuthorizeCVV may
    ''' overwrite status and message afterwards.
    ''' </summary>
    Private _CardType As String
    Private _AuthorizationCode As String
    Private _TransactionReference As String
    Private _ResponseCode As String
    Private _ResponseMessage As String
    Private _AVSResponseCode As String
    Private _CVVResponseCode As String
    Private _ZIPResponseCode As String
    Private _AuthorizationTime As DateTime
    Private _AuthorizationTimeTaken As String
    ''' <summary>
    ''' Starts empty because the methods build the log by concatenation. Each transaction method
    ''' replaces it with the filler's result before anything is sent.
    ''' </summary>
    Private _AuthorizationLog As String = String.Empty
    Private _TransactionStatus As String = String.Empty
    Private _processorReconciliationID As String
    Private _requestToken As String

    Private _ProcessorResponseCode As String
    Private _ProcessorResponseMessage As String

    ''' <summary>
    ''' Handler-level settings loaded by SetPaymentHandlerProperties. Any key missing from the
    ''' hashtable leaves the field as an empty string, not Nothing.
    ''' </summary>
    Private HostURL As String
    Private IndustryType As String
    Private ProxyURL As String
    Private ProxyPort As String
    Private TransactionTimeOut As String
    Private PaymentHandlerServer As String
    Private RejectedAVSCodes As String
    Private RejectedCVVCodes As String

    ''' <summary>
    ''' Internal label for the operation, such as CHECK or VOID, kept apart from the gateway's own
    ''' transaction type on the connection. FillValues tests this label to choose the check branch.
    ''' </summary>
    Private TransactionType As String

    ''' <summary>
    ''' Merchant-level settings loaded by SetMerchantProperties. The password is held already
    ''' decrypted.
    ''' </summary>
    Private TerminalID As String
    Private MerchantPassword As String
    Private MerchantCurrency As String
    Private IgnoreAVS As String
    Private IgnoreCVV As String
    Private CcpAuthHoldPeriod As String
    Private ForceRefund As String

    ''' <summary>
    ''' Copied unchanged onto every connection by FillMerchantAndConnection.
    ''' </summary>
    Private JetPayGateway As String
    Private JetPayApplicationVersion As String
    Private JetPayApplicationValue As String
    Private JetPayDeveloperID As String

    ''' <summary>
    ''' Stays Nothing until AddToAdditionalResponse stores a first entry.
    ''' </summary>
    Private _AdditionalResponse As IDictionary(Of String, String) = Nothing
    ''' <summary>
    ''' Loads handler settings before merchant settings. Either loader wraps any failure in an
    ''' ApplicationException, so a failed load makes construction throw instead of returning a
    ''' half-configured handler.
    ''' </summary>
    Public Sub New(ByVal htPaymentHandler As Hashtable, ByVal htMerchant As Hashtable)
        SetPaymentHandlerProperties(htPaymentHandler)
        SetMerchantProperties(htMerchant)
    End Sub

    ''' <summary>
    ''' Sends an authorization-only request with card or track data and billing details. On
    ''' approval, TransactionReference holds the gateway transaction ID that a later capture or void
    ''' needs as AuthReference.
    ''' </summary>
    Public Sub AuthorizeTransaction() Implements IUniversalPaymentHandler.AuthorizeTransaction
        Dim Connection As JetCom
        Dim AuthorizationTimeStart As DateTime
        Dim AuthorizationTimeEnd As DateTime
        Dim TotalTimeSpan As System.TimeSpan

        Try
            TransactionType = "AUTHONLY"
            ' The status is set to FAILED before any work, so a validation exit or a caught
            ' exception leaves FAILED. Only ProcessResponse can raise it to SUCCESS.
            Me.TransactionStatus = "FAILED"
            Connection = New JetCom()
            Connection.TransactionType = "AUTHONLY"
            ' A fresh ID is made for each new authorization. Capture, void and inquiry instead
            ' reuse an existing ID.
            Connection.TransactionID = Connection.GenerateTransactionIDWithDate()
            ' Any non-empty return is a validation or setup error. It is kept as the log and the
            ' method exits before contacting the gateway.
            Me.AuthorizationLog = FillValues(Connection)
            If Not String.IsNullOrEmpty(Me.AuthorizationLog) Then
                Exit Sub
            End If

            ' Asks the gateway to tokenize the card along with the authorization. The token comes
            ' back as RequestToken through FillAuthorizationInformation.
            If TokenizeSale = True Then
                Connection.Tokenize = "true"
            End If

            ' Only the ExecuteTransaction call is timed, not the request building or response
            ' handling.
            AuthorizationTimeStart = DateAndTime.Now
            Connection.ExecuteTransaction()
            AuthorizationTimeEnd = DateAndTime.Now
            TotalTimeSpan = AuthorizationTimeEnd.Subtract(AuthorizationTimeStart)
            ' The elapsed time is written in seconds with six decimals; for example, 1.25 seconds
            ' becomes "1.250000 sec".
            Me.AuthorizationTimeTaken = TotalTimeSpan.TotalSeconds.ToString("0.000000") + " sec"
            Me.AuthorizationTime = AuthorizationTimeEnd
            Me.ProcessResponse(Connection)
        Catch ex As System.Exception
            ' Exceptions are appended to whatever log already exists instead of being rethrown, so
            ' callers must check TransactionStatus and AuthorizationLog. The status stays FAILED
            ' unless ProcessResponse had already run.
            Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & ex.Message
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Captures an earlier authorization. Requires AuthReference and TransactionAmount to be set
    ''' first.
    ''' </summary>
    Public Sub SettleTransaction() Implements IUniversalPaymentHandler.SettleTransaction
        Dim Connection As JetCom
        Dim AuthorizationTimeStart As DateTime
        Dim AuthorizationTimeEnd As DateTime
        Dim TotalTimeSpan As System.TimeSpan

        Try
            TransactionType = "CAPTURE"
            Me.TransactionStatus = "FAILED"
            Connection = New JetCom()
            Connection.TransactionType = "CAPT"
            ' A capture names the authorization by its transaction ID and sends the amount to
            ' capture, with no card or billing data.
            Connection.TransactionID = _AuthReference

            ' Only merchant and connection settings are applied here, because a capture carries no
            ' card or billing data. A setup error stops the call.
            Me.AuthorizationLog = FillMerchantAndConnection(Connection)
            If Not String.IsNullOrEmpty(Me.AuthorizationLog) Then
                Exit Sub
            End If
            ' The amount is set after the filler so that a failed setup returns before touching
            ' the request.
            Connection.TotalAmount = Me.TransactionAmount

            AuthorizationTimeStart = DateAndTime.Now
            Connection.ExecuteTransaction()
            AuthorizationTimeEnd = DateAndTime.Now
            TotalTimeSpan = AuthorizationTimeEnd.Subtract(AuthorizationTimeStart)
            Me.AuthorizationTimeTaken = TotalTimeSpan.TotalSeconds.ToString("0.000000") + " sec"
            Me.AuthorizationTime = AuthorizationTimeEnd
            Me.ProcessResponse(Connection)
        Catch ex As System.Exception
            Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & ex.Message
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' A credit against a stored card. The Token is set from ProfileID before FillValues runs, so
    ''' FillValues skips the card number and sends only expiry, CVV and billing data alongside it.
    ''' </summary>
    Public Sub CreditTransaction() Implements IUniversalPaymentHandler.CreditTransaction
        Dim Connection As JetCom
        Dim AuthorizationTimeStart As DateTime
        Dim AuthorizationTimeEnd As DateTime
        Dim TotalTimeSpan As System.TimeSpan

        Try
            TransactionType = "REFERENCE-CREDIT"
            Me.TransactionStatus = "FAILED"

            Connection = New JetCom()
            Connection.TransactionType = "CREDIT"
            Connection.TransactionID = Connection.GenerateTransactionIDWithDate()
            ' This assignment must come before FillValues, because FillValues sends the card
            ' number only when the Token is empty.
            Connection.Token = ProfileID
            Me.AuthorizationLog = FillValues(Connection)
            If Not String.IsNullOrEmpty(Me.AuthorizationLog) Then
                Exit Sub
            End If

            AuthorizationTimeStart = DateAndTime.Now
            Connection.ExecuteTransaction()
            AuthorizationTimeEnd = DateAndTime.Now
            TotalTimeSpan = AuthorizationTimeEnd.Subtract(AuthorizationTimeStart)
            Me.AuthorizationTimeTaken = TotalTimeSpan.TotalSeconds.ToString("0.000000") + " sec"
            Me.AuthorizationTime = AuthorizationTimeEnd
            Me.ProcessResponse(Connection)
        Catch ex As System.Exception
            Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & ex.Message
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Records a voice-approved authorization. Requires AuthReference, VerbalAuthorizationCode, the
    ''' card and the amount.
    ''' </summary>
    Public Sub ManualAuthorizeTransaction() Implements IUniversalPaymentHandler.ManualAuthorizeTransaction
        Dim Connection As JetCom
        Dim AuthorizationTimeStart As DateTime
        Dim AuthorizationTimeEnd As DateTime
        Dim TotalTimeSpan As System.TimeSpan

        Try
            TransactionType = "MANUAL-AUTH"
            Me.TransactionStatus = "FAILED"
            Connection = New JetCom()
            Connection.TransactionType = "FORCE"
            Connection.TransactionID = Connection.GenerateTransactionIDWithDate()
            ' A forced authorization sends the card and amount with the approval code given by
            ' voice, and names the authorization it stands for.
            Connection.OrigTransactionID = _AuthReference
            Connection.Approval = _VerbalAuthorizationCode

            Me.AuthorizationLog = FillValues(Connection)
            If Not String.IsNullOrEmpty(Me.AuthorizationLog) Then
                Exit Sub
            End If

            AuthorizationTimeStart = DateAndTime.Now
            Connection.ExecuteTransaction()
            AuthorizationTimeEnd = DateAndTime.Now
            TotalTimeSpan = AuthorizationTimeEnd.Subtract(AuthorizationTimeStart)
            Me.AuthorizationTimeTaken = TotalTimeSpan.TotalSeconds.ToString("0.000000") + " sec"
            Me.AuthorizationTime = AuthorizationTimeEnd
            Me.ProcessResponse(Connection)
        Catch ex As System.Exception
            Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & ex.Message
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Sets up or changes a recurring schedule on a card. The recurring fields are set before
    ''' FillValues, which adds card, amount and billing data.
    ''' </summary>
    Public Sub RecurringBillingTransaction() Implements IUniversalPaymentHandler.RecurringBillingTransaction
        Dim Connection As JetCom
        Dim AuthorizationTimeStart As DateTime
        Dim AuthorizationTimeEnd As DateTime
        Dim TotalTimeSpan As System.TimeSpan

        Try
            TransactionType = "RECURRING-BILLING"
            Me.TransactionStatus = "FAILED"
            Connection = New JetCom()
            Connection.TransactionType = "RECURRING"
            Connection.TransactionID = Connection.GenerateTransactionIDWithDate()
            ' The schedule goes with the card: the action, the profile name, the first billing
            ' date, the period between billings and their number. The amount is one billing's.
            Connection.OrigTransactionID = Me.OriginalTransactionReference
            Connection.RecurringAction = Me.Action
            Connection.ProfileName = Me.ProfileName
            Connection.BeginDate = Me.InstallmentBeginDate
            Connection.PayPeriod = Me.PayPeriod
            Connection.Term = Me.Term

            Me.AuthorizationLog = FillValues(Connection)
            If Not String.IsNullOrEmpty(Me.AuthorizationLog) Then
                Exit Sub
            End If

            AuthorizationTimeStart = DateAndTime.Now
            Connection.ExecuteTransaction()
            AuthorizationTimeEnd = DateAndTime.Now
            TotalTimeSpan = AuthorizationTimeEnd.Subtract(AuthorizationTimeStart)
            Me.AuthorizationTimeTaken = TotalTimeSpan.TotalSeconds.ToString("0.000000") + " sec"
            Me.AuthorizationTime = AuthorizationTimeEnd
            Me.ProcessResponse(Connection)
        Catch ex As System.Exception
            Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & ex.Message
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Voids an earlier authorization by its ID. Requires AuthReference.
    ''' </summary>
    Public Sub VoidAuthorizedTransaction() Implements IUniversalPaymentHandler.VoidAuthorizedTransaction
        Dim Connection As JetCom
        Dim AuthorizationTimeStart As DateTime
        Dim AuthorizationTimeEnd As DateTime
        Dim TotalTimeSpan As System.TimeSpan

        Try
            TransactionType = "VOID"
            Me.TransactionStatus = "FAILED"
            Connection = New JetCom()
            Connection.TransactionType = "VOID"
            ' A void names the authorization by its transaction ID, with no card, amount or
            ' billing data.
            Connection.TransactionID = _AuthReference

            ' A void is sent with merchant and connection settings only.
            Me.AuthorizationLog = FillMerchantAndConnection(Connection)
            If Not String.IsNullOrEmpty(Me.AuthorizationLog) Then
                Exit Sub
            End If

            AuthorizationTimeStart = DateAndTime.Now
            Connection.ExecuteTransaction()
            AuthorizationTimeEnd = DateAndTime.Now
            TotalTimeSpan = AuthorizationTimeEnd.Subtract(AuthorizationTimeStart)
            Me.AuthorizationTimeTaken = TotalTimeSpan.TotalSeconds.ToString("0.000000") + " sec"
            Me.AuthorizationTime = AuthorizationTimeEnd
            Me.ProcessResponse(Connection)
        Catch ex As System.Exception
            Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & ex.Message
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Tokenizes a card. FillValues sees the TOKENIZE type and leaves the amount off.
    ''' </summary>
    Public Sub CustomerProfileTransaction() Implements IUniversalPaymentHandler.CustomerProfileTransaction
        Dim Connection As JetCom
        Dim AuthorizationTimeStart As DateTime
        Dim AuthorizationTimeEnd As DateTime
        Dim TotalTimeSpan As System.TimeSpan

        Try
            TransactionType = "TOKENIZE"
            Me.TransactionStatus = "FAILED"
            Connection = New JetCom()
            Connection.TransactionType = "TOKENIZE"
            Connection.TransactionID = Connection.GenerateTransactionIDWithDate()

            ' A reference beginning with PROFILE is turned into the token to act on. For example,
            ' "PROFILE123" gives ProfileID "123". Replace removes every occurrence of PROFILE, not
            ' only the leading one. Without the prefix, no token is set and the card number is
            ' sent.
            If (Not String.IsNullOrEmpty(Me.OriginalTransactionReference)) AndAlso Me.OriginalTransactionReference.StartsWith("PROFILE") Then
                Me.ProfileID = Me.OriginalTransactionReference.Replace("PROFILE", String.Empty)
                Connection.Token = Me.ProfileID
            End If


            Me.AuthorizationLog = FillValues(Connection)
            If Not String.IsNullOrEmpty(Me.AuthorizationLog) Then
                Exit Sub
            End If

            AuthorizationTimeStart = DateAndTime.Now
            Connection.ExecuteTransaction()
            AuthorizationTimeEnd = DateAndTime.Now
            TotalTimeSpan = AuthorizationTimeEnd.Subtract(AuthorizationTimeStart)
            Me.AuthorizationTimeTaken = TotalTimeSpan.TotalSeconds.ToString("0.000000") + " sec"
            Me.AuthorizationTime = AuthorizationTimeEnd
            Me.ProcessResponse(Connection)
        Catch ex As System.Exception
            Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & ex.Message
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Authorizes against a stored card, using ProfileID as the token. The internal label differs
    ''' from AuthorizeTransaction, but the gateway type is the same AUTHONLY.
    ''' </summary>
    Public Sub ReferenceTransaction() Implements IUniversalPaymentHandler.ReferenceTransaction
        Dim Connection As JetCom
        Dim AuthorizationTimeStart As DateTime
        Dim AuthorizationTimeEnd As DateTime
        Dim TotalTimeSpan As System.TimeSpan

        Try
            TransactionType = "REFERENCE-AUTHORIZATION"
            Me.TransactionStatus = "FAILED"
            Connection = New JetCom()
            Connection.TransactionType = "AUTHONLY"
            ' Unlike AuthorizeTransaction, this sets the tokenize flag before FillValues. The flag
            ' is not touched by the fillers, so the effect is the same.
            If TokenizeSale = True Then
                Connection.Tokenize = "true"
            End If

            Connection.TransactionID = Connection.GenerateTransactionIDWithDate()
            ' This is set before FillValues so the stored token replaces the card number.
            Connection.Token = ProfileID

            Me.AuthorizationLog = FillValues(Connection)
            If Not String.IsNullOrEmpty(Me.AuthorizationLog) Then
                Exit Sub
            End If

            AuthorizationTimeStart = DateAndTime.Now
            Connection.ExecuteTransaction()
            AuthorizationTimeEnd = DateAndTime.Now
            TotalTimeSpan = AuthorizationTimeEnd.Subtract(AuthorizationTimeStart)
            Me.AuthorizationTimeTaken = TotalTimeSpan.TotalSeconds.ToString("0.000000") + " sec"
            Me.AuthorizationTime = AuthorizationTimeEnd
            Me.ProcessResponse(Connection)
        Catch ex As System.Exception
            Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & ex.Message
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Looks up an existing transaction by its ID, given in OriginalTransactionReference. No amount
    ''' or card data is sent.
    ''' </summary>
    Public Sub InquiryTransaction() Implements IUniversalPaymentHandler.InquiryTransaction
        Dim Connection As JetCom
        Dim AuthorizationTimeStart As DateTime
        Dim AuthorizationTimeEnd As DateTime
        Dim TotalTimeSpan As System.TimeSpan

        Try
            TransactionType = "INQUIRE"
            Me.TransactionStatus = "FAILED"
            Connection = New JetCom()
            Connection.TransactionType = "ENQ"
            Connection.TransactionID = Me.OriginalTransactionReference

            Me.AuthorizationLog = FillMerchantAndConnection(Connection)
            If Not String.IsNullOrEmpty(Me.AuthorizationLog) Then
                Exit Sub
            End If

            AuthorizationTimeStart = DateAndTime.Now
            Connection.ExecuteTransaction()
            AuthorizationTimeEnd = DateAndTime.Now
            TotalTimeSpan = AuthorizationTimeEnd.Subtract(AuthorizationTimeStart)
            Me.AuthorizationTimeTaken = TotalTimeSpan.TotalSeconds.ToString("0.000000") + " sec"
            Me.AuthorizationTime = AuthorizationTimeEnd
            Me.ProcessResponse(Connection)
        Catch ex As System.Exception
            Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & ex.Message
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Sends an ACH check payment. The CHECK label set below makes FillValues send account, routing
    ''' and check number instead of card fields.
    ''' </summary>
    Public Sub eCheckTransaction() Implements IUniversalPaymentHandler.eCheckTransaction
        Dim Connection As JetCom
        Dim AuthorizationTimeStart As DateTime
        Dim AuthorizationTimeEnd As DateTime
        Dim TotalTimeSpan As System.TimeSpan

        Try
            ' FillValues compares this label to "CHECK", so it must be set before FillValues is
            ' called.
            TransactionType = "CHECK"
            Me.TransactionStatus = "FAILED"
            Connection = New JetCom()
            Connection.TransactionType = "CHECK"
            Connection.TransactionID = Connection.GenerateTransactionIDWithDate()

            Me.AuthorizationLog = FillValues(Connection)
            If Not String.IsNullOrEmpty(Me.AuthorizationLog) Then
                Exit Sub
            End If

            AuthorizationTimeStart = DateAndTime.Now
            Connection.ExecuteTransaction()
            AuthorizationTimeEnd = DateAndTime.Now
            TotalTimeSpan = AuthorizationTimeEnd.Subtract(AuthorizationTimeStart)
            Me.AuthorizationTimeTaken = TotalTimeSpan.TotalSeconds.ToString("0.000000") + " sec"
            Me.AuthorizationTime = AuthorizationTimeEnd
            Me.ProcessResponse(Connection)
        Catch ex As System.Exception
            Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & ex.Message
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Verifies a card through FillValues, which includes the amount as set; a zero amount is sent
    ''' as zero.
    ''' </summary>
    Public Sub AccountVerificationTransaction() Implements IUniversalPaymentHandler.AccountVerificationTransaction
        Dim Connection As JetCom
        Dim AuthorizationTimeStart As DateTime
        Dim AuthorizationTimeEnd As DateTime
        Dim TotalTimeSpan As System.TimeSpan

        Try
            TransactionType = "ACCOUNT-VERIFICATION"
            Me.TransactionStatus = "FAILED"
            Connection = New JetCom()
            ' A verification checks the card, its address and CVV, and names the original
            ' transaction.
            Connection.TransactionType = "VERIFY"
            Connection.TransactionID = Connection.GenerateTransactionIDWithDate()
            Connection.OrigTransactionID = Me.OriginalTransactionReference

            Me.AuthorizationLog = FillValues(Connection)
            If Not String.IsNullOrEmpty(Me.AuthorizationLog) Then
                Exit Sub
            End If

            AuthorizationTimeStart = DateAndTime.Now
            Connection.ExecuteTransaction()
            AuthorizationTimeEnd = DateAndTime.Now
            TotalTimeSpan = AuthorizationTimeEnd.Subtract(AuthorizationTimeStart)
            Me.AuthorizationTimeTaken = TotalTimeSpan.TotalSeconds.ToString("0.000000") + " sec"
            Me.AuthorizationTime = AuthorizationTimeEnd
            Me.ProcessResponse(Connection)
        Catch ex As System.Exception
            Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & ex.Message
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Applies merchant credentials, timeout, gateway choice, proxy or host, terminal, industry
    ''' type and application identifiers. It returns an empty string on success or an error text.
    ''' Because the industry type depends on _cardPresent, it must run after FillValues has
    ''' evaluated the track data.
    ''' </summary>
    Private Function FillMerchantAndConnection(ByRef Connection As JetCom) As String
        Try
            ' Every request uses MerchantLogon as the merchant ID. The password is sent only when
            ' one is configured.
            Connection.MerchantID = Me.MerchantLogon
            If Not String.IsNullOrEmpty(MerchantPassword) Then
                Connection.Password = Me.MerchantPassword
            End If
            ' Timeouts of 30 seconds or less, or none configured, become 30. The gateway timeout
            ' is in milliseconds, e.g. 45 gives 45000.
            If Val(Me.TransactionTimeOut) <= 30 Then
                Me.TransactionTimeOut = 30
            End If
            Connection.GatewayTimeout = Me.TransactionTimeOut * 1000
            Connection.Encrypted = "false"

            ' Only a value equal to PRODUCTION, in any case, selects production. Every other
            ' value, including an empty one, uses the test gateway flag.
            Connection.UseProductionGateway = If(Me.PaymentHandlerServer.ToUpper() = "PRODUCTION", True, False)

            ' A configured proxy takes precedence. When ProxyURL is set, HostURL is not applied at
            ' all, and the port is sent only alongside a proxy.
            If Not String.IsNullOrEmpty(ProxyURL) Then
                Connection.ProxyServer = ProxyURL
                If Not String.IsNullOrEmpty(ProxyPort) Then
                    Connection.ProxyPort = ProxyPort
                End If
            ElseIf Not String.IsNullOrEmpty(HostURL) Then
                ' The host URL goes to whichever gateway slot UseProductionGateway picked. A
                ' server value other than TEST loaded "HOST URL" in the constructor, so that URL
                ' lands in TestGateway unless the value is PRODUCTION.
                If Connection.UseProductionGateway = True Then
                    Connection.ProductionGateway = HostURL
                Else
                    Connection.TestGateway = HostURL
                End If
            End If

            If Not String.IsNullOrEmpty(TerminalID) Then
                Connection.TerminalID = Me.TerminalID
            End If

            ' Card-present requests always go as RETAIL, and the configured industry type applies
            ' only otherwise. An empty IndustryType leaves the connection's default in place.
            If _cardPresent Then
                Connection.IndustryInfoType = "RETAIL"
            Else
                If Not String.IsNullOrEmpty(Me.IndustryType) Then
                    Connection.IndustryInfoType = IndustryType
                End If
            End If

            Connection.Gateway = Me.JetPayGateway
            Connection.ApplicationVersion = Me.JetPayApplicationVersion
            Connection.ApplicationValue = Me.JetPayApplicationValue
            Connection.DeveloperID = Me.JetPayDeveloperID

            Return String.Empty
        Catch ex As Exception
            ' The error text is returned, not thrown, so the calling transaction method stores it
            ' as the log and stops before ExecuteTransaction.
            Return "Error in FillMerchantAndConnection() :" & ex.Message
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Builds the full request for transactions that carry payment data. The order is: address
    ''' check, card-present detection, merchant and connection setup, amount, then check, track or
    ''' keyed-card fields, then billing and reference fields. Each failure returns a message, and an
    ''' empty string means the connection is ready.
    ''' </summary>
    Private Function FillValues(ByRef Connection As JetCom) As String
        Dim ErrorMessage As String
        Dim trackData As String = String.Empty

        Try

            ' Rejects street lines with non-ASCII characters. ASCII encoding replaces each such
            ' character with "?", so the round trip differs. For example, "Straße 5" becomes
            ' "Stra?e 5" and fails. An empty or null line skips the check. The message is also set
            ' as ResponseMessage.
            If Not String.IsNullOrEmpty(Me.CustomerStreetLine1) AndAlso Not String.Equals(Me.CustomerStreetLine1, System.Text.Encoding.ASCII.GetString(System.Text.Encoding.ASCII.GetBytes(Me.CustomerStreetLine1))) Then
                Me.ResponseMessage = "Not a valid address"
                Return "Not a valid address"
            End If

            Dim Tracker As New JetTracker()
            ' Track data arrives encrypted in ExtendedData and is decrypted with TripleDES. The
            ' card counts as present only if the decrypted track contains the decrypted card
            ' number.
            trackData = Me.GetExtendedData("POS_TRACK_DATA")
            If Not String.IsNullOrEmpty(trackData) Then
                trackData = CALNENIX.Common.Encryption.Decrypt(trackData, CALNENIX.Enumerations.Cryptography.EncyryptionAlgorithms.TripleDES)
                _cardPresent = If((Not String.IsNullOrEmpty(trackData)) AndAlso trackData.Contains(Me.CreditCardNumber), True, False)
            End If

            ' This runs after the card-present check, because FillMerchantAndConnection reads
            ' _cardPresent to choose RETAIL.
            ErrorMessage = FillMerchantAndConnection(Connection)
            If Not String.IsNullOrEmpty(ErrorMessage) Then
                Return ErrorMessage
            End If

            ' Tokenize requests carry no amount. Every other type sends TransactionAmount as set,
            ' including zero.
            If Not Connection.TransactionType = "TOKENIZE" Then
                Connection.TotalAmount = Me.TransactionAmount
            End If

            If Me.TransactionType = "CHECK" Then
                ' When no account type is given, it defaults to CHECKING; any other value is
                ' upper-cased. For example, "savings" is sent as "SAVINGS". The SEC type is always
                ' CCD.
                Connection.ACHAccountType = If(String.IsNullOrEmpty(Me.AccountType), "CHECKING", Me.AccountType.ToUpper())
                Connection.ACHSECType = "CCD"
                Connection.ABA = Me.RoutingNumber
                Connection.ACHAccountNumber = Me.AccountNumber
                Connection.CheckNumber = Me.CheckNumber

            ElseIf _cardPresent = True Then
                ' Card-present requests send the decrypted track data through SetPoS, and no keyed
                ' card number, expiry or CVV is sent.
                Me.SetPoS(Connection, trackData)
            Else
                ' A token set earlier by the calling method replaces the card number. Expiry and
                ' CVV are still sent when present.
                If String.IsNullOrEmpty(Connection.Token) Then
                    Connection.CardNumber = Me.CreditCardNumber
                End If
                If Not String.IsNullOrEmpty(Me.CreditCardExpMonth) Then
                    Connection.CardExpMonth = Me.CreditCardExpMonth
                End If

                If Not String.IsNullOrEmpty(Me.CreditCardExpYear) Then
                    ' Four-digit years are cut to their last two digits, and the property itself
                    ' is changed. For example, "2027" becomes "27". Two-digit years pass
                    ' unchanged, and any other length, such as "7", returns an error before
                    ' sending.
                    If Me.CreditCardExpYear.Length = 4 Then
                        Me.CreditCardExpYear = Me.CreditCardExpYear.Substring(2, 2)
                    ElseIf Not Me.CreditCardExpYear.Length = 2 Then
                        Return "Invalid expiration year :" & Me.CreditCardExpYear
                    End If
                    Connection.CardExpYear = Me.CreditCardExpYear
                End If
                If Not String.IsNullOrEmpty(Me.CreditCardCVV) Then
                    Connection.CVV2 = Me.CreditCardCVV
                End If
            End If

            ' With no first name, only the last name is sent. Otherwise the two are joined with
            ' one space, for example "Ann Lee".
            If String.IsNullOrEmpty(Me.CustomerFirstName) Then
                Connection.CardName = Me.CustomerLastName
            Else
                Connection.CardName = String.Format("{0} {1}", Me.CustomerFirstName, Me.CustomerLastName)
            End If
            Connection.Billing_Address = Me.CustomerStreetLine1
            Connection.Billing_City = Me.CustomerCity
            Connection.Billing_StateProv = Me.CustomerState
            Connection.Billing_PostalCode = Me.CustomerPostalCode
            Connection.Billing_Email = Me.CustomerEMail
            Connection.Billing_Phone = Me.CustomerPhone
            Connection.Billing_Country = Me.CustomerCountry
            Connection.OrderNumber = Me.CalnenixOrderNoReference
            Connection.UDFIELD1 = Me.CalnenixReferenceCode
            Connection.UserIPAddress = Me.CustomerIPAddress

            Return String.Empty
        Catch ex As Exception
            Return "Error in FillValues() :" & ex.Message
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Maps point-of-sale details from ExtendedData onto the connection: the reader type from
    ''' POS_CAPABILITY, device values, and which track field receives TrackData according to
    ''' POS_ENTRY_MODE.
    ''' </summary>
    Private Sub SetPoS(Connection As JetCom, TrackData As String)
        Dim previousStep As String
        previousStep = Me.GetExtendedData("POS_CAPABILITY")
        If Not String.IsNullOrEmpty(previousStep) Then
            ' Matching ignores case. A capability outside these five spellings leaves ReaderUsed
            ' unset.
            If previousStep.ToLower = "magstripe" OrElse previousStep.ToLower = "magnetic stripe" Then
                Connection.ReaderUsed = "MAGNETIC STRIPE"
            ElseIf previousStep.ToLower = "chip" Then
                Connection.ReaderUsed = "CHIP"
            ElseIf previousStep.ToLower() = "contactless ms" Then
                Connection.ReaderUsed = "CONTACTLESS MS"
            ElseIf previousStep.ToLower = "keypad" Then
                Connection.ReaderUsed = "KEYPAD"
            End If
        End If

        Connection.DeviceVersion = Me.GetExtendedData("POS_CARDHOLDER_ID") 'currently use cardholder id
        Connection.DeviceValue = Me.GetExtendedData("POS_TERMINAL_ID")

        '1. Get entry Mode first
        previousStep = Me.GetExtendedData("POS_ENTRY_MODE")
        ' With no entry mode, no track field is set at all.
        If Not String.IsNullOrEmpty(previousStep) Then
            If previousStep.ToLower = "track1" Then
                Connection.TRACK1 = TrackData
            ElseIf previousStep.ToLower = "track2" Then
                Connection.TRACK2 = TrackData
            Else
                ' For any other entry mode, only text before the first semicolon is sent as
                ' TRACK1. For example, "AAA;BBB" sends "AAA". Data without a semicolon sends no
                ' track.
                If TrackData.Contains(";") Then
                    Dim Parts() As String
                    Parts = TrackData.Split(";")
                    If Parts.Length > 0 Then
                        Connection.TRACK1 = Parts(0)
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Turns the gateway's action code into status, result fields and messages. An empty action
    ''' code is treated as "99999". Only "000" counts as approval, and everything else goes through
    ''' the error table.
    ''' </summary>
    Private Sub ProcessResponse(ByVal Response As JetCom)
        Dim ErrMsg As String
        Dim ErrAction As String
        Dim ErrCode As String = "99999"
        ErrMsg = String.Empty
        ErrAction = String.Empty

        If Not String.IsNullOrEmpty(Response.ResponseActionCode) Then ErrCode = Response.ResponseActionCode
        ' The action code line is appended to the log. On approval, FillAuthorizationInformation
        ' then replaces the whole log, so this line survives only on declines.
        Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & "ResponseActionCode : " & ErrCode & Environment.NewLine
        Select Case ErrCode
            Case "000"
                TransactionStatus = "SUCCESS"
                Me.FillAuthorizationInformation(Response)
                ' AVS is checked before CVV. If both reject, both set FAILED and the CVV message
                ' is the one left in ResponseMessage.
                Me.AuthorizeAVS(Response.ResponseAVS)
                Me.AuthorizeCVV(Response.ResponseCVV2)
            Case Else
                ' The error table's message comes first. When the table has no message, the
                ' gateway's response text is used, and without either the message is "unknown
                ' error".
                Me.GetMessage(ErrCode, ErrMsg, ErrAction)
                If String.IsNullOrEmpty(ErrMsg) Then
                    If Not String.IsNullOrEmpty(Response.ResponseText) Then
                        ErrMsg = Response.ResponseText
                    Else
                        ErrMsg = "unknown error"
                    End If
                End If
                Me.AuthorizationLog = Me.AuthorizationLog & Environment.NewLine & ErrMsg
                ' On a decline the caller-facing message is the entire log followed by the
                ' suggested action, if any. ResponseCode and TransactionReference are left as they
                ' were.
                Me.ResponseMessage = Me.AuthorizationLog & Environment.NewLine & ErrAction
        End Select
    End Sub

    ''' <summary>
    ''' Copies an approved response into the result properties and replaces AuthorizationLog with a
    ''' summary of the response fields.
    ''' </summary>
    Private Sub FillAuthorizationInformation(ByVal Response As JetCom)

        Me.AuthorizationLog = "TransactionID : " & Response.TransactionID & Environment.NewLine & "ResponseText : " & Response.ResponseText & Environment.NewLine & "ResponseApproval : " & Response.ResponseApproval & Environment.NewLine & "ResponseToken : " & Response.ResponseToken & Environment.NewLine & _
            "ResponseAddressMatch : " & Response.ResponseAddressMatch & Environment.NewLine & "ResponseZipMatch : " & Response.ResponseZipMatch & Environment.NewLine & "ResponseAVS = " & Response.ResponseAVS & Environment.NewLine & "ResponseCVV2 = " & Response.ResponseCVV2
        Me.AuthorizationCode = Response.ResponseApproval
        Me.TransactionReference = Response.TransactionID
        ' AVSResponseCode takes the address-match field, whereas AuthorizeAVS judges the separate
        ' ResponseAVS value.
        Me.AVSResponseCode = Response.ResponseAddressMatch
        Me.ZIPResponseCode = Response.ResponseZipMatch
        Me.CVVResponseCode = Response.ResponseCVV2
        Me.ResponseCode = Response.ResponseActionCode
        Me.ResponseMessage = Response.ResponseText
        Me.RequestToken = Response.ResponseToken
    End Sub

    ''' <summary>
    ''' Reads JetPayError.xml from the application base directory on every call and looks up the
    ''' code in the first table. It fills the message and action through the ByRef parameters. A
    ''' missing code leaves both as they came in.
    ''' </summary>
    Private Sub GetMessage(ByVal errCode As String, ByRef ErrMsg As String, ByRef ErrAction As String)
        Dim ds As New System.Data.DataSet
        Dim row As System.Data.DataRow
        Dim I As Integer
        ds.ReadXml(AppDomain.CurrentDomain.BaseDirectory & "JetPayError.xml")
        ' Single quotes are doubled so the code can be embedded in the DataTable filter
        ' expression. For example, O'1 becomes O''1.
        Dim ParameterRows() As DataRow = ds.Tables(0).Select("ErrorCode='" & errCode.Replace("'", "''") & "'")
        ' If several rows match, the last one's message and action are the ones kept.
        For I = 0 To ParameterRows.Length - 1
            row = ParameterRows(I)
            ErrMsg = row("ErrorMessage")
            ErrAction = row("Action")
        Next

        ' The prefix is added only when there is an action, so an empty action stays empty in the
        ' final message.
        If Not String.IsNullOrEmpty(ErrAction) Then ErrAction = "Possible Action : " & ErrAction
    End Sub

    ''' <summary>
    ''' Reads the server mode, proxy, timeout, AVS and CVV rejection lists and industry type. It
    ''' then picks the host URL key based on the server mode.
    ''' </summary>
    Private Sub SetPaymentHandlerProperties(ByVal htPaymentHandler As Hashtable)
        Try

            Me.PaymentHandlerServer = GetParameterValueFromHashTable(htPaymentHandler, "PAYMENT HANDLER SERVER")
            Me.ProxyURL = GetParameterValueFromHashTable(htPaymentHandler, "PROXY URL")
            Me.ProxyPort = GetParameterValueFromHashTable(htPaymentHandler, "PROXY PORT")
            Me.TransactionTimeOut = GetParameterValueFromHashTable(htPaymentHandler, "TRANSACTION TIMEOUT")
            Me.RejectedAVSCodes = GetParameterValueFromHashTable(htPaymentHandler, "REJECTED_AVS_RESULT_CODES")
            Me.RejectedCVVCodes = GetParameterValueFromHashTable(htPaymentHandler, "REJECTED_CVV_RESULT_CODES")
            Me.IndustryType = GetParameterValueFromHashTable(htPaymentHandler, "INDUSTRY_TYPE")

            ' Only TEST, in any case, reads "HOST URL TEST". Every other value, including an empty
            ' one, reads "HOST URL".
            If Me.PaymentHandlerServer.ToUpper() = "TEST" Then
                Me.HostURL = GetParameterValueFromHashTable(htPaymentHandler, "HOST URL TEST")
            Else
                Me.HostURL = GetParameterValueFromHashTable(htPaymentHandler, "HOST URL")
            End If

        Catch ex As System.Exception
            Throw New ApplicationException("Error in SetPaymentHandlerProperties :" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads merchant credentials and options. A stored password is decrypted with the default
    ''' algorithm of Encryption.Decrypt.
    ''' </summary>
    Private Sub SetMerchantProperties(ByVal htMerchant As Hashtable)

        Try
            Me.MerchantPassword = GetParameterValueFromHashTable(htMerchant, "MERCHANT PASSWORD")
            ' The password is decrypted only when present, so a merchant without a password keeps
            ' an empty value. FillMerchantAndConnection then sends no password.
            If Not String.IsNullOrEmpty(MerchantPassword) Then
                Me.MerchantPassword = CALNENIX.Common.Encryption.Decrypt(Me.MerchantPassword)
            End If
            Me.MerchantCurrency = GetParameterValueFromHashTable(htMerchant, "CURRENCY")
            Me.IgnoreAVS = GetParameterValueFromHashTable(htMerchant, "IGNORE_AVS")
            Me.IgnoreCVV = GetParameterValueFromHashTable(htMerchant, "IGNORE_CVV")
            Me.TerminalID = GetParameterValueFromHashTable(htMerchant, "TERMINAL ID")
            Me.CcpAuthHoldPeriod = GetParameterValueFromHashTable(htMerchant, "CCP_AUTH_HOLD_PERIOD")
            Me.ForceRefund = GetParameterValueFromHashTable(htMerchant, "FORCED REFUND")

            ' The four JetPay identifiers come from the merchant table, not the handler table.
            Me.JetPayGateway = GetParameterValueFromHashTable(htMerchant, "GATEWAY")
            Me.JetPayApplicationVersion = GetParameterValueFromHashTable(htMerchant, "APPLICATION VERSION")
            Me.JetPayApplicationValue = GetParameterValueFromHashTable(htMerchant, "APPLICATION VALUE")
            Me.JetPayDeveloperID = GetParameterValueFromHashTable(htMerchant, "DEVELOPER ID")

        Catch ex As System.Exception
            Throw New ApplicationException("Error in SetMerchantProperties :" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a setting under its exact name, then with spaces turned into underscores, then with
    ''' underscores turned into spaces. It returns an empty string when none of these keys exists.
    ''' </summary>
    Private Function GetParameterValueFromHashTable(ByVal Table As Hashtable, ByVal ParameterName As String) As String
        If Table.ContainsKey(ParameterName) Then
            Return Table.Item(ParameterName)
        ElseIf ParameterName.Contains(" ") AndAlso Table.ContainsKey(ParameterName.Replace(" ", "_")) Then
            Return Table.Item(ParameterName.Replace(" ", "_"))
        ElseIf ParameterName.Contains("_") AndAlso Table.ContainsKey(ParameterName.Replace("_", " ")) Then
            Return Table.Item(ParameterName.Replace("_", " "))
        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' Runs only after an approval. It can turn SUCCESS into FAILED when the gateway's AVS code
    ''' appears in the configured rejection list.
    ''' </summary>
    Private Sub AuthorizeAVS(ByVal ResponseCode As String)
        ' Checks apply when IgnoreAVS is empty or "N". Any other value, such as "Y", skips them.
        If String.IsNullOrEmpty(IgnoreAVS) OrElse IgnoreAVS.ToUpper = "N" Then
            If Not String.IsNullOrEmpty(ResponseCode) Then
                ' This is a substring test on the configured text. For example, with "N,Z"
                ' configured, a code of "N" is rejected. An empty configured list rejects nothing.
                If Me.RejectedAVSCodes.Contains(ResponseCode) Then
                    TransactionStatus = "FAILED"
                    ' A zero amount gets a message asking the customer to re-enter the address. A
                    ' charged amount is told the bank approved it but it was declined here.
                    If (Me.TransactionAmount = 0) Then
                        ResponseMessage = "Your Credit Card cannot be charged at this time. You may have left the street address or postal code blank. Please try again making sure you entered correct street address and postal code. If these are not blank and you still have a problem please try again later."
                    Else
                        ResponseMessage = "Transaction was approved by the bank. " _
                        & vbCrLf & "However, Milerel has declined the transaction due to AVS(address) validation failure !!!" & _
                       vbCrLf & "Note this transaction will not be considered during settlement. "
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rules as AuthorizeAVS, applied to the CVV2 result with IgnoreCVV and the CVV rejection
    ''' list. It runs after AuthorizeAVS, so its message wins when both reject.
    ''' </summary>
    Private Sub AuthorizeCVV(ByVal ResponseCode As String)
        If (String.IsNullOrEmpty(IgnoreCVV)) OrElse (IgnoreCVV.ToUpper() = "N") Then
            If Not String.IsNullOrEmpty(ResponseCode) Then
                If Me.RejectedCVVCodes.Contains(ResponseCode) Then
                    Me.TransactionStatus = "FAILED"

                    If (Me.TransactionAmount = 0) Then
                        Me.ResponseMessage = "Your Credit Card cannot be charged at this time. You may have left the CVV2 number blank. Please try again making sure you entered the correct CVV2 number. If the number is not blank and you still have a problem please try again later."
                    Else
                        Me.ResponseMessage = "Transaction was approved by the bank. " _
                        & vbCrLf & "However, Milerel has declined the transaction due to CVV2 validation failure !!!" & _
                       vbCrLf & "Note this transaction will not be considered during settlement. "
                    End If

                End If
            End If
        End If
    End Sub

    Public Property CustomerFirstName As String Implements IUniversalPaymentHandler.CustomerFirstName
        Get
            Return _CustomerFirstName
        End Get
        Set(ByVal Value As String)
            _CustomerFirstName = Value
        End Set
    End Property

    Public Property CustomerLastName As String Implements IUniversalPaymentHandler.CustomerLastName
        Get
            Return _CustomerLastName
        End Get
        Set(ByVal Value As String)
            _CustomerLastName = Value
        End Set
    End Property

    Public Property CustomerStreetLine1 As String Implements IUniversalPaymentHandler.CustomerStreetLine1
        Get
            Return _CustomerStreetLine1
        End Get
        Set(ByVal Value As String)
            _CustomerStreetLine1 = Value
        End Set
    End Property

    Public Property CustomerStreetLine2 As String Implements IUniversalPaymentHandler.CustomerStreetLine2
        Get
            Return _CustomerStreetLine2
        End Get
        Set(ByVal Value As String)
            _CustomerStreetLine2 = Value
        End Set
    End Property

    Public Property CustomerCity As String Implements IUniversalPaymentHandler.CustomerCity
        Get
            Return _CustomerCity
        End Get
        Set(ByVal Value As String)
            _CustomerCity = Value
        End Set
    End Property

    Public Property CustomerState As String Implements IUniversalPaymentHandler.CustomerState
        Get
            Return _CustomerState
        End Get
        Set(ByVal Value As String)
            _CustomerState = Value
        End Set
    End Property

    Public Property CustomerPostalCode As String Implements IUniversalPaymentHandler.CustomerPostalCode
        Get
            Return _CustomerPostalCode
        End Get
        Set(ByVal Value As String)
            _CustomerPostalCode = Value
        End Set
    End Property

    Public Property CustomerCountry As String Implements IUniversalPaymentHandler.CustomerCountry
        Get
            Return _CustomerCountry
        End Get
        Set(ByVal Value As String)
            _CustomerCountry = Value
        End Set
    End Property

    Public Property CustomerEMail As String Implements IUniversalPaymentHandler.CustomerEMail
        Get
            Return _CustomerEMail
        End Get
        Set(ByVal Value As String)
            _CustomerEMail = Value
        End Set
    End Property

    Public Property CustomerPhone As String Implements IUniversalPaymentHandler.CustomerPhone
        Get
            Return _CustomerPhone
        End Get
        Set(ByVal Value As String)
            _CustomerPhone = Value
        End Set
    End Property

    Public Property CustomerIPAddress As String Implements IUniversalPaymentHandler.CustomerIPAddress
        Get
            Return _CustomerIPAddress
        End Get
        Set(ByVal Value As String)
            _CustomerIPAddress = Value
        End Set
    End Property

    Public Property ServerIPAddress As String Implements IUniversalPaymentHandler.ServerIPAddress
        Get
            Return _ServerIPAddress
        End Get
        Set(ByVal Value As String)
            _ServerIPAddress = Value
        End Set
    End Property

    Public Property CreditCardNumber As String Implements IUniversalPaymentHandler.CreditCardNumber
        Get
            ' The stored value is decrypted with TripleDES on each read. FillValues compares this
            ' plaintext against the decrypted track data.
            Return CALNENIX.Common.Encryption.Decrypt(_creditCardNumber, CALNENIX.Enumerations.Cryptography.EncyryptionAlgorithms.TripleDES)
        End Get
        Set(ByVal Value As String)
            _creditCardNumber = Value
        End Set
    End Property

    Public Property CreditCardExpMonth As String Implements IUniversalPaymentHandler.CreditCardExpMonth
        Get
            Return _creditCardExpMonth
        End Get
        Set(ByVal Value As String)
            _creditCardExpMonth = Value
        End Set
    End Property

    Public Property CreditCardExpYear As String Implements IUniversalPaymentHandler.CreditCardExpYear
        Get
            Return _creditCardExpYear
        End Get
        Set(ByVal Value As String)
            _creditCardExpYear = Value
        End Set
    End Property

    Public Property CreditCardCVV As String Implements IUniversalPaymentHandler.CreditCardCVV
        Get
            ' This is decrypted on read like the card number. FillValues sends it only when the
            ' decrypted value is not empty.
            Return CALNENIX.Common.Encryption.Decrypt(_creditCardCVV, CALNENIX.Enumerations.Cryptography.EncyryptionAlgorithms.TripleDES)
        End Get
        Set(ByVal Value As String)
            _creditCardCVV = Value
        End Set
    End Property

    Public Property TransactionCurrency As String Implements IUniversalPaymentHandler.TransactionCurrency
        Get
            Return _TransactionCurrency
        End Get
        Set(ByVal Value As String)
            _TransactionCurrency = Value
        End Set
    End Property

    Public Property TransactionAmount As Decimal Implements IUniversalPaymentHandler.TransactionAmount
        Get
            Return _transactionAmount
        End Get
        Set(ByVal Value As Decimal)
            _transactionAmount = Value
        End Set
    End Property

    Public Property TokenizeSale As Boolean Implements IUniversalPaymentHandler.TokenizeSale
        Get
            Return _TokenizeSale
        End Get
        Set(ByVal value As Boolean)
            _TokenizeSale = value
        End Set
    End Property

    Public Property RoutingNumber As String Implements IUniversalPaymentHandler.RoutingNumber
        Get
            Return _routingNumber
        End Get
        Set(ByVal Value As String)
            _routingNumber = Value
        End Set
    End Property

    Public Property AccountNumber As String Implements IUniversalPaymentHandler.AccountNumber
        Get
            Return _accountNumber
        End Get
        Set(ByVal Value As String)
            _accountNumber = Value
        End Set
    End Property

    Public Property AccountType As String Implements IUniversalPaymentHandler.AccountType
        Get
            Return _accountType
        End Get
        Set(ByVal Value As String)
            _accountType = Value
        End Set
    End Property

    Public Property CheckNumber As String Implements IUniversalPaymentHandler.CheckNumber
        Get
            Return _checkNumber
        End Get
        Set(ByVal Value As String)
            _checkNumber = Value
        End Set
    End Property

    Public Property CheckType As String Implements IUniversalPaymentHandler.CheckType
        Get
            Return _checkType
        End Get
        Set(ByVal Value As String)
            _checkType = Value
        End Set
    End Property

    Public Property DriverLicenseNumber As String Implements IUniversalPaymentHandler.DriverLicenseNumber
        Get
            Return _driverLicenseNumber
        End Get
        Set(ByVal Value As String)
            _driverLicenseNumber = Value
        End Set
    End Property

    Public Property DriverLicenseStateCode As String Implements IUniversalPaymentHandler.DriverLicenseStateCode
        Get
            Return _driverLicenseStateCode
        End Get
        Set(ByVal Value As String)
            _driverLicenseStateCode = Value
        End Set
    End Property

    Public Property SSN As String Implements IUniversalPaymentHandler.SSN
        Get
            Return _ssn
        End Get
        Set(ByVal Value As String)
            _ssn = Value
        End Set
    End Property

    Public Property BirthDate As Date Implements IUniversalPaymentHandler.BirthDate
        Get
            Return _birthDate
        End Get
        Set(ByVal Value As Date)
            _birthDate = Value
        End Set
    End Property

    Public Property MerchantLogon As String Implements IUniversalPaymentHandler.MerchantLogon
        Get
            Return _MerchantLogon
        End Get
        Set(ByVal Value As String)
            _MerchantLogon = Value
        End Set
    End Property

    ''' <summary>
    ''' Write-only input naming the authorization that capture, void and manual authorization act
    ''' on. It must be set before those calls.
    ''' </summary>
    Public WriteOnly Property AuthReference As String Implements IUniversalPaymentHandler.AuthReference
        Set(ByVal Value As String)
            _AuthReference = Value
        End Set
    End Property

    Public WriteOnly Property VerbalAuthorizationCode As String Implements IUniversalPaymentHandler.VerbalAuthorizationCode
        Set(ByVal Value As String)
            _VerbalAuthorizationCode = Value
        End Set
    End Property

    Public WriteOnly Property CaptureReference As String Implements IUniversalPaymentHandler.CaptureReference
        Set(ByVal Value As String)
            _CaptureReference = Value
        End Set
    End Property

    Public Property CalnenixReferenceCode As String Implements IUniversalPaymentHandler.CalnenixReferenceCode
        Get
            Return _CalnenixReferenceCode
        End Get
        Set(ByVal Value As String)
            _CalnenixReferenceCode = Value
        End Set
    End Property

    Public Property CalnenixCustomerIDReference As String Implements IUniversalPaymentHandler.CalnenixCustomerIDReference
        Get
            Return _calnenixCustomerIDReference
        End Get
        Set(ByVal Value As String)
            _calnenixCustomerIDReference = Value
        End Set
    End Property

    Public Property CalnenixOrderNoReference As String Implements IUniversalPaymentHandler.CalnenixOrderNoReference
        Get
            Return _calnenixOrderNoReference
        End Get
        Set(ByVal Value As String)
            _calnenixOrderNoReference = Value
        End Set
    End Property

    Public Property CalnenixUser As String Implements IUniversalPaymentHandler.CalnenixUser
        Get
            Return _CalnenixUser
        End Get
        Set(ByVal Value As String)
            _CalnenixUser = Value
        End Set
    End Property

    Public Property OriginalRequestToken As String Implements IUniversalPaymentHandler.OriginalRequestToken
        Get
            Return _originalrequestToken
        End Get
        Set(ByVal Value As String)
            _originalrequestToken = Value
        End Set
    End Property

    Public Property OriginalTransactionReference As String Implements IUniversalPaymentHandler.OriginalTransactionReference
        Get
            Return _originalTransactionReference
        End Get
        Set(ByVal value As String)
            _originalTransactionReference = value
        End Set
    End Property

    Public Property Action As String Implements IUniversalPaymentHandler.Action
        Get
            Return _Action
        End Get
        Set(ByVal Value As String)
            _Action = Value
        End Set
    End Property

    Public Property ProfileID As String Implements IUniversalPaymentHandler.ProfileID
        Get
            Return _ProfileID
        End Get
        Set(ByVal Value As String)
            _ProfileID = Value
        End Set
    End Property

    Public Property ProfileName As String Implements IUniversalPaymentHandler.ProfileName
        Get
            Return _ProfileName
        End Get
        Set(ByVal Value As String)
            _ProfileName = Value
        End Set
    End Property

    Public Property InstallmentBeginDate As Date Implements IUniversalPaymentHandler.InstallmentBeginDate
        Get
            Return _InstallmentBeginDate
        End Get
        Set(ByVal Value As Date)
            _InstallmentBeginDate = Value
        End Set
    End Property

    Public Property PayPeriod As String Implements IUniversalPaymentHandler.PayPeriod
        Get
            Return _PayPeriod
        End Get
        Set(ByVal Value As String)
            _PayPeriod = Value
        End Set
    End Property

    Public Property Term As Integer Implements IUniversalPaymentHandler.Term
        Get
            Return _Term
        End Get
        Set(ByVal Value As Integer)
            _Term = Value
        End Set
    End Property

    ''' <summary>
    ''' An empty or missing value reads back as "A".
    ''' </summary>
    Public Property OptinalTransaction As String Implements IUniversalPaymentHandler.OptinalTransaction
        Get
            If String.IsNullOrEmpty(Me._OptinalTransaction) Then
                Return "A"
            Else
                Return _OptinalTransaction
            End If
        End Get
        Set(ByVal Value As String)
            _OptinalTransaction = Value
        End Set
    End Property

    Public Property OptinalTransactionAmount As Decimal Implements IUniversalPaymentHandler.OptinalTransactionAmount
        Get
            Return _OptinalTransactionAmount
        End Get
        Set(ByVal Value As Decimal)
            _OptinalTransactionAmount = Value
        End Set
    End Property

    Public Property ReferenceTransactionType As String Implements IUniversalPaymentHandler.ReferenceTransactionType
        Get
            Return _ReferenceTransactionType
        End Get
        Set(ByVal Value As String)
            _ReferenceTransactionType = Value
        End Set
    End Property

    Public Property CardType As String Implements IUniversalPaymentHandler.CardType
        Get
            Return _CardType
        End Get
        Set(ByVal Value As String)
            _CardType = Value
        End Set
    End Property

    Public Property AuthorizationCode As String Implements IUniversalPaymentHandler.AuthorizationCode
        Get
            Return _AuthorizationCode
        End Get
        Set(ByVal Value As String)
            _AuthorizationCode = Value
        End Set
    End Property

    Public Property TransactionReference As String Implements IUniversalPaymentHandler.TransactionReference
        Get
            Return _TransactionReference
        End Get
        Set(ByVal Value As String)
            _TransactionReference = Value
        End Set
    End Property

    Public Property ResponseCode As String Implements IUniversalPaymentHandler.ResponseCode
        Get
            Return _ResponseCode
        End Get
        Set(ByVal Value As String)
            _ResponseCode = Value
        End Set
    End Property

    Public Property ResponseMessage As String Implements IUniversalPaymentHandler.ResponseMessage
        Get
            Return _ResponseMessage
        End Get
        Set(ByVal Value As String)
            _ResponseMessage = Value
        End Set
    End Property

    Public Property AVSResponseCode As String Implements IUniversalPaymentHandler.AVSResponseCode
        Get
            Return _AVSResponseCode
        End Get
        Set(ByVal Value As String)
            _AVSResponseCode = Value
        End Set
    End Property

    Public Property CVVResponseCode As String Implements IUniversalPaymentHandler.CVVResponseCode
        Get
            Return _CVVResponseCode
        End Get
        Set(ByVal Value As String)
            _CVVResponseCode = Value
        End Set
    End Property

    Public Property ZIPResponseCode As String Implements IUniversalPaymentHandler.ZIPResponseCode
        Get
            Return _ZIPResponseCode
        End Get
        Set(ByVal Value As String)
            _ZIPResponseCode = Value
        End Set
    End Property

    Public Property AuthorizationTime As DateTime Implements IUniversalPaymentHandler.AuthorizationTime
        Get
            Return _AuthorizationTime
        End Get
        Set(ByVal Value As DateTime)
            _AuthorizationTime = Value
        End Set
    End Property

    Public Property AuthorizationTimeTaken As String Implements IUniversalPaymentHandler.AuthorizationTimeTaken
        Get
            Return _AuthorizationTimeTaken
        End Get
        Set(ByVal Value As String)
            _AuthorizationTimeTaken = Value
        End Set
    End Property

    ''' <summary>
    ''' This holds the filler's error, the response summary, or the decline details, plus any
    ''' exception messages appended after them.
    ''' </summary>
    Public Property AuthorizationLog As String Implements IUniversalPaymentHandler.AuthorizationLog
        Get
            Return _AuthorizationLog
        End Get
        Set(ByVal Value As String)
            _AuthorizationLog = Value
        End Set
    End Property

    ''' <summary>
    ''' Each transaction method resets this to FAILED at the start. It reads SUCCESS only after an
    ''' approval that passed the AVS and CVV checks.
    ''' </summary>
    Public Property TransactionStatus As String Implements IUniversalPaymentHandler.TransactionStatus
        Get
            Return _TransactionStatus
        End Get
        Set(ByVal Value As String)
            _TransactionStatus = Value
        End Set
    End Property

    Public Property ProcessorReconciliationID As String Implements IUniversalPaymentHandler.ProcessorReconciliationID
        Get
            Return _processorReconciliationID
        End Get
        Set(ByVal Value As String)
            _processorReconciliationID = Value
        End Set
    End Property

    Public Property RequestToken As String Implements IUniversalPaymentHandler.RequestToken
        Get
            Return _requestToken
        End Get
        Set(ByVal Value As String)
            _requestToken = Value
        End Set
    End Property

    Public Property ProcessorResponseCode As String Implements IUniversalPaymentHandler.ProcessorResponseCode
        Get
            Return _ProcessorResponseCode
        End Get
        Set(ByVal Value As String)
            _ProcessorResponseCode = Value
        End Set
    End Property

    Public Property ProcessorResponseMessage As String Implements IUniversalPaymentHandler.ProcessorResponseMessage
        Get
            Return _ProcessorResponseMessage
        End Get
        Set(ByVal Value As String)
            _ProcessorResponseMessage = Value
        End Set
    End Property

    ''' <summary>
    ''' Adds or replaces a named response value and creates the dictionary on first use. An empty
    ''' name is ignored, and a repeated name overwrites the earlier value.
    ''' </summary>
    Private Sub AddToAdditionalResponse(ParamName As String, ParamValue As String)
        If Not String.IsNullOrEmpty(ParamName) Then
            If _AdditionalResponse Is Nothing Then
                _AdditionalResponse = New Dictionary(Of String, String)
            End If
            If _AdditionalResponse.ContainsKey(ParamName) Then
                _AdditionalResponse(ParamName) = ParamValue
            Else
                _AdditionalResponse.Add(ParamName, ParamValue)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the live dictionary, not a copy, or Nothing when no value has been added.
    ''' </summary>
    Public Function GetAdditionalResponses() As IDictionary(Of String, String) Implements IUniversalPaymentHandler.GetAdditionalResponses
        Return _AdditionalResponse
    End Function

    ''' <summary>
    ''' Supplies point-of-sale values such as POS_TRACK_DATA, POS_CAPABILITY and POS_ENTRY_MODE. It
    ''' may be left Nothing.
    ''' </summary>
    Public Property ExtendedData As IDictionary(Of String, String) Implements IUniversalPaymentHandler.ExtendedData

    ''' <summary>
    ''' Returns an empty string when the name is empty, the dictionary is Nothing, or the key is
    ''' absent. Callers can then test with IsNullOrEmpty alone.
    ''' </summary>
    Private Function GetExtendedData(ParamName As String) As String
        If Not String.IsNullOrEmpty(ParamName) AndAlso Not ExtendedData Is Nothing AndAlso ExtendedData.ContainsKey(ParamName) Then
            Return ExtendedData(ParamName)
        End If
        Return String.Empty
    End Function

    Property IsPaypalSelected As Boolean Implements IUniversalPaymentHandler.IsPaypalSelected
    Property PaypalPayorId As String Implements IUniversalPaymentHandler.PaypalPayorId
    Property PaypalToken As String Implements IUniversalPaymentHandler.PaypalToken
    Property PaypalTransactionId As String Implements IUniversalPaymentHandler.PaypalTransactionId
End Class
