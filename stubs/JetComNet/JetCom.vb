' Stand-in for the JetCom class of the third-party JetComNet library and for the JetPay payment
' gateway it sends to. It holds only the members JetPay.vb uses. ExecuteTransaction does the
' gateway's work in process and computes every reply from the request: merchant present, card
' number length and check digit (or the card read from TRACK1/TRACK2, or a token issued before),
' expiry month, amount, routing number checksum and account number for checks, AVS from the
' billing address and postal code, CVV2 form, tokens for tokenised sales, and references that a
' later ENQ, CAPT or VOID must name: a capture or void is answered from the approved AUTHONLY it
' names (capture up to the authorised amount, nothing after a void). A FORCE (authorization given
' by voice, approved with its verbal code), a VERIFY (account verification) and a RECURRING
' (billing schedule: action, profile name, begin date from today, pay period, term) are checked as
' an AUTHONLY is, and the original transaction they name must be one of this merchant's.
' Transactions, tokens and captures/voids are kept in memory for the life of the process.
' Connection settings (gateway URLs, proxy, timeout, application fields) are kept but not used.
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions

Public Class JetCom

    Public Property TransactionType As String
    Public Property TransactionID As String
    Public Property Tokenize As String
    Public Property Token As String
    Public Property MerchantID As String
    Public Property Password As String
    Public Property GatewayTimeout As Integer
    Public Property Encrypted As String
    Public Property UseProductionGateway As Boolean
    Public Property ProxyServer As String
    Public Property ProxyPort As String
    Public Property ProductionGateway As String
    Public Property TestGateway As String
    Public Property TerminalID As String
    Public Property IndustryInfoType As String
    Public Property Gateway As String
    Public Property ApplicationVersion As String
    Public Property ApplicationValue As String
    Public Property DeveloperID As String
    Public Property TotalAmount As Decimal

    Public Property ACHAccountType As String
    Public Property ACHSECType As String
    Public Property ABA As String
    Public Property ACHAccountNumber As String
    Public Property CheckNumber As String

    Public Property CardNumber As String
    Public Property CardExpMonth As String
    Public Property CardExpYear As String
    Public Property CVV2 As String
    Public Property CardName As String
    Public Property Billing_Address As String
    Public Property Billing_City As String
    Public Property Billing_StateProv As String
    Public Property Billing_PostalCode As String
    Public Property Billing_Email As String
    Public Property Billing_Phone As String
    Public Property Billing_Country As String
    Public Property OrderNumber As String
    Public Property UDFIELD1 As String
    Public Property UserIPAddress As String

    Public Property ReaderUsed As String
    Public Property DeviceVersion As String
    Public Property DeviceValue As String
    Public Property TRACK1 As String
    Public Property TRACK2 As String

    Public Property OrigTransactionID As String
    Public Property Approval As String
    Public Property RecurringAction As String
    Public Property ProfileName As String
    Public Property BeginDate As Date
    Public Property PayPeriod As String
    Public Property Term As Integer

    Public Property ResponseActionCode As String
    Public Property ResponseText As String
    Public Property ResponseApproval As String
    Public Property ResponseToken As String
    Public Property ResponseAddressMatch As String
    Public Property ResponseZipMatch As String
    Public Property ResponseAVS As String
    Public Property ResponseCVV2 As String

    Private Shared ReadOnly _lock As New Object
    Private Shared _counter As Integer
    ' Every executed transaction by its ID, kept for ENQ and for the duplicate check.
    Private Shared ReadOnly _transactions As New Dictionary(Of String, JetCom)
    ' Issued tokens: token -> merchant, card number, expiry month, expiry year.
    Private Shared ReadOnly _tokens As New Dictionary(Of String, String())
    ' Authorizations captured or voided: authorization ID -> "CAPT" or "VOID".
    Private Shared ReadOnly _settlements As New Dictionary(Of String, String)

    Public Function GenerateTransactionIDWithDate() As String
        SyncLock _lock
            _counter = (_counter + 1) Mod 1000
            Return DateTime.Now.ToString("yyyyMMddHHmmssfff") & _counter.ToString("000")
        End SyncLock
    End Function

    Public Sub ExecuteTransaction()
        SyncLock _lock
            Dim type As String = If(TransactionType, String.Empty).ToUpperInvariant()
            If String.IsNullOrEmpty(MerchantID) Then
                Reply("003", "INVALID MERCHANT")
                Return
            End If
            If type = "ENQ" Then
                Dim original As JetCom = Nothing
                If String.IsNullOrEmpty(TransactionID) OrElse Not _transactions.TryGetValue(TransactionID, original) OrElse original.MerchantID <> MerchantID Then
                    Reply("025", "TRANSACTION NOT FOUND")
                Else
                    Reply(original.ResponseActionCode, original.ResponseText)
                    ResponseApproval = original.ResponseApproval
                    ResponseToken = original.ResponseToken
                    ResponseAddressMatch = original.ResponseAddressMatch
                    ResponseZipMatch = original.ResponseZipMatch
                    ResponseAVS = original.ResponseAVS
                    ResponseCVV2 = original.ResponseCVV2
                End If
                Return
            End If
            If type = "CAPT" OrElse type = "VOID" Then
                Settle(type)
                Return
            End If
            If String.IsNullOrEmpty(TransactionID) OrElse _transactions.ContainsKey(TransactionID) Then
                Reply("094", "DUPLICATE TRANSACTION")
                Return
            End If
            Process(type)
            _transactions(TransactionID) = DirectCast(MemberwiseClone(), JetCom)
        End SyncLock
    End Sub

    Private Sub Process(type As String)
        If Array.IndexOf({"AUTHONLY", "CREDIT", "TOKENIZE", "CHECK", "FORCE", "VERIFY", "RECURRING"}, type) < 0 Then
            Reply("012", "INVALID TRANSACTION TYPE")
            Return
        End If
        ' A FORCE carries its verbal approval code, a RECURRING its schedule.
        If (type = "FORCE" AndAlso String.IsNullOrEmpty(Approval)) OrElse (type = "RECURRING" AndAlso (String.IsNullOrEmpty(RecurringAction) _
            OrElse String.IsNullOrEmpty(ProfileName) OrElse String.IsNullOrEmpty(PayPeriod) OrElse BeginDate < DateTime.Today OrElse Term < 0)) Then
            Reply("012", "INVALID TRANSACTION")
            Return
        End If
        If TotalAmount < 0 OrElse (TotalAmount = 0 AndAlso (type = "CREDIT" OrElse type = "CHECK" OrElse type = "FORCE" OrElse type = "RECURRING")) Then
            Reply("013", "INVALID AMOUNT")
            Return
        End If
        Dim original As JetCom = Nothing
        If Not String.IsNullOrEmpty(OrigTransactionID) AndAlso (Not _transactions.TryGetValue(OrigTransactionID, original) OrElse original.MerchantID <> MerchantID) Then
            Reply("025", "TRANSACTION NOT FOUND")
            Return
        End If

        Dim account As String
        If type = "CHECK" Then
            If Not IsRoutingNumber(ABA) Then
                Reply("015", "INVALID ROUTING NUMBER")
                Return
            End If
            If Not Regex.IsMatch(If(ACHAccountNumber, String.Empty), "^\d{4,17}$") Then
                Reply("014", "INVALID ACCOUNT NUMBER")
                Return
            End If
            account = ABA & ":" & ACHAccountNumber
        Else
            Dim month As String = CardExpMonth, year As String = CardExpYear
            account = CardNumber
            If Not String.IsNullOrEmpty(Token) Then
                Dim issued As String() = Nothing
                If Not _tokens.TryGetValue(Token, issued) OrElse issued(0) <> MerchantID Then
                    Reply("025", "TOKEN NOT FOUND")
                    Return
                End If
                account = issued(1)
                If String.IsNullOrEmpty(month) Then month = issued(2)
                If String.IsNullOrEmpty(year) Then year = issued(3)
            ElseIf String.IsNullOrEmpty(account) Then
                account = CardFromTracks(month, year)
            End If
            If Not IsCardNumber(account) Then
                Reply("014", "INVALID CARD NUMBER")
                Return
            End If
            Dim mm, yy As Integer
            If Not Integer.TryParse(month, mm) OrElse mm < 1 OrElse mm > 12 OrElse If(year, String.Empty).Length <> 2 OrElse Not Integer.TryParse(year, yy) Then
                Reply("054", "INVALID EXPIRATION DATE")
                Return
            End If
            ' A card is good through the last day of its expiry month.
            If New DateTime(2000 + yy, mm, 1).AddMonths(1) <= DateTime.Today Then
                Reply("054", "EXPIRED CARD")
                Return
            End If
            If type = "TOKENIZE" OrElse String.Equals(Tokenize, "true", StringComparison.OrdinalIgnoreCase) Then
                ResponseToken = "TK" & Hash(New SHA256Managed(), MerchantID & "|" & account).Substring(0, 16)
                _tokens(ResponseToken) = New String() {MerchantID, account, month, year}
            End If
            Dim hasAddress As Boolean = Not String.IsNullOrEmpty(Billing_Address)
            Dim hasZip As Boolean = Not String.IsNullOrEmpty(Billing_PostalCode)
            ResponseAddressMatch = If(hasAddress, "Y", "N")
            ResponseZipMatch = If(hasZip, "Y", "N")
            ResponseAVS = If(hasAddress, If(hasZip, "Y", "A"), If(hasZip, "Z", "N"))
            If String.IsNullOrEmpty(CVV2) Then
                ResponseCVV2 = "P"
            Else
                ' American Express cards (34, 37) carry four digits, the others three.
                Dim digits As Integer = If(account.StartsWith("34") OrElse account.StartsWith("37"), 4, 3)
                ResponseCVV2 = If(Regex.IsMatch(CVV2, "^\d{" & digits & "}$"), "M", "N")
            End If
        End If

        Reply("000", "APPROVED")
        ResponseApproval = If(type = "FORCE", Approval, Hash(New SHA1Managed(), TransactionID & "|" & TotalAmount.ToString("0.00") & "|" & account).Substring(0, 6))
    End Sub

    ''' <summary>Captures or voids the approved AUTHONLY whose ID the request names.</summary>
    Private Sub Settle(type As String)
        Dim original As JetCom = Nothing
        Dim done As String = Nothing
        If String.IsNullOrEmpty(TransactionID) OrElse Not _transactions.TryGetValue(TransactionID, original) OrElse original.MerchantID <> MerchantID _
            OrElse original.ResponseActionCode <> "000" OrElse original.TransactionType.ToUpperInvariant() <> "AUTHONLY" Then
            Reply("025", "TRANSACTION NOT FOUND")
        ElseIf _settlements.TryGetValue(TransactionID, done) AndAlso (done = "VOID" OrElse type = "CAPT") Then
            Reply("012", If(done = "VOID", "TRANSACTION ALREADY VOIDED", "TRANSACTION ALREADY CAPTURED"))
        ElseIf type = "CAPT" AndAlso (TotalAmount <= 0 OrElse TotalAmount > original.TotalAmount) Then
            Reply("013", "INVALID AMOUNT")
        Else
            Reply("000", "APPROVED")
            ResponseApproval = original.ResponseApproval
            _settlements(TransactionID) = type
        End If
    End Sub

    Private Sub Reply(code As String, text As String)
        ResponseActionCode = code
        ResponseText = text
    End Sub

    ''' <summary>Card number from TRACK2 (";PAN=YYMM...") or TRACK1 ("%BPAN^NAME^YYMM...").</summary>
    Private Function CardFromTracks(ByRef month As String, ByRef year As String) As String
        Dim m As Match = Regex.Match(If(TRACK2, String.Empty), "(\d{12,19})=(\d{2})(\d{2})")
        If Not m.Success Then m = Regex.Match(If(TRACK1, String.Empty), "B(\d{12,19})\^[^\^]*\^(\d{2})(\d{2})")
        If Not m.Success Then Return String.Empty
        year = m.Groups(2).Value
        month = m.Groups(3).Value
        Return m.Groups(1).Value
    End Function

    ''' <summary>13 to 19 digits whose last digit is the Luhn check digit.</summary>
    Private Shared Function IsCardNumber(number As String) As Boolean
        If Not Regex.IsMatch(If(number, String.Empty), "^\d{13,19}$") Then Return False
        Dim sum As Integer = 0
        For i As Integer = 0 To number.Length - 1
            Dim d As Integer = AscW(number(number.Length - 1 - i)) - 48
            If i Mod 2 = 1 Then
                d *= 2
                If d > 9 Then d -= 9
            End If
            sum += d
        Next
        Return sum Mod 10 = 0
    End Function

    ''' <summary>Nine digits passing the ABA 3-7-1 weighted checksum.</summary>
    Private Shared Function IsRoutingNumber(aba As String) As Boolean
        If Not Regex.IsMatch(If(aba, String.Empty), "^\d{9}$") Then Return False
        Dim weights As Integer() = {3, 7, 1, 3, 7, 1, 3, 7, 1}
        Dim sum As Integer = 0
        For i As Integer = 0 To 8
            sum += weights(i) * (AscW(aba(i)) - 48)
        Next
        Return sum Mod 10 = 0
    End Function

    Private Shared Function Hash(algorithm As HashAlgorithm, text As String) As String
        Return BitConverter.ToString(algorithm.ComputeHash(Encoding.UTF8.GetBytes(text))).Replace("-", String.Empty)
    End Function

End Class
