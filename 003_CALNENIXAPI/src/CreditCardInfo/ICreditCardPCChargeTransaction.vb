' Stores one transaction as a flat set of fields: ids, ticket, station and processor text, card
' and expiry text, several result and response strings, Decimal amounts (Amount, Taxamount,
' PostAmount, TotalAuth), Int64 batch and item numbers, and Integer action, manual,
' periodic-payment and indicator values. Every member is settable except AddedBy and AddedOn.
' Unlike ICreditCardReqAnswer and ICreditCardBinRange, it has no changed-by, changed-on or
' concurrency members. PccTransactionId is the String that ICreditCardPCChargeTransactions.Fill
' takes and that ICreditCardReqAnswer also carries.
Namespace CreditCardInfo
Public Interface ICreditCardPCChargeTransaction
    Inherits CALNENIX.API.Core.IBusinessObject

    Property PccTransactionId() As String

    Property SettledFlag() As Boolean

    Property Ticket() As String

    ''' <summary>
    ''' Ddate is the only DateTime member. Time, Transdate and Transtime are Strings, so this
    ''' contract fixes no format or parsing for them.
    ''' </summary>
    Property Ddate() As DateTime

    Property Time() As String

    Property Station() As String

    Property Processor() As String

    Property Tid() As String

    Property Card() As String

    Property Issuer() As String

    Property Member() As String

    Property Expdate() As String

    Property Action() As Integer

    Property Manual() As Integer

    Property Retaci() As String

    Property Respcode() As String

    Property Downgrade() As String

    Property Transdate() As String

    Property Transtime() As String

    Property Encryptedcard() As String

    Property Periodicpayment() As Integer

    Property Batchnumber() As Int64

    Property Itemnumber() As Int64

    Property Cvv2Resp() As String

    Property Amount() As Decimal

    Property Reference() As String

    Property Zip() As String

    Property Street() As String

    Property Result() As String

    Property Auth() As String

    Property ResultReference() As String

    Property ResultAdd() As String

    Property Response() As String

    Property Cidnumber() As String

    Property Taxamount() As Decimal

    Property PostAmount() As Decimal

    Property TotalAuth() As Decimal

    Property Ind() As String

    Property Tranid() As String

    Property Valcode() As String

    Property Msi() As String

    Property Ret() As String

    Property Pem() As String

    Property TransIndicator() As Integer

    Property Reqaci() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As DateTime

End Interface
 
End Namespace
