' Holds the data shared by the request types in this namespace, on top of what
' MessageWithAccessToken provides. Each derived type adds a fixed TransactionType and a few
' operation-specific fields. The shared data covers customer contact and address details, card
' data, amount and currency, an earlier request token, PayPal fields, and merchant and handler
' identifiers. All of it is plain get/set pairs with no validation or cross-field rules. Because
' the class is Serializable, any object placed in the Hashtable or ExtendedData properties must
' also be serializable for an instance to go through a serializer.
Namespace Server.UniversalPaymentHandler.Messages

<Serializable()>
Public MustInherit Class Request
    Inherits Messaging.Authentication.MessageWithAccessToken

#Region "Properties"
    ''' <summary>
    ''' Most string fields start as String.Empty, so an unset value reads back as "" rather than
    ''' Nothing. The setters do not guard, so assigning Nothing still stores Nothing.
    ''' </summary>
    Private _CustomerFirstName As String = String.Empty
    Public Property CustomerFirstName() As String
        Get
            Return _CustomerFirstName
        End Get
        Set(value As String)
            _CustomerFirstName = value
        End Set
    End Property

    Private _CustomerLastName As String = String.Empty
    Public Property CustomerLastName() As String
        Get
            Return _CustomerLastName
        End Get
        Set(value As String)
            _CustomerLastName = value
        End Set
    End Property

    Private _CustomerStreetLine1 As String = String.Empty
    Public Property CustomerStreetLine1() As String
        Get
            Return _CustomerStreetLine1
        End Get
        Set(value As String)
            _CustomerStreetLine1 = value
        End Set
    End Property

    Private _CustomerStreetLine2 As String = String.Empty
    Public Property CustomerStreetLine2() As String
        Get
            Return _CustomerStreetLine2
        End Get
        Set(value As String)
            _CustomerStreetLine2 = value
        End Set
    End Property

    Private _CustomerCity As String = String.Empty
    Public Property CustomerCity() As String
        Get
            Return _CustomerCity
        End Get
        Set(value As String)
            _CustomerCity = value
        End Set
    End Property

    Private _CustomerState As String = String.Empty
    Public Property CustomerState() As String
        Get
            Return _CustomerState
        End Get
        Set(value As String)
            _CustomerState = value
        End Set
    End Property

    ''' <summary>
    ''' Postal code, state and country are stored exactly as given, with no format or length check
    ''' in this class.
    ''' </summary>
    Private _CustomerPostalCode As String = String.Empty
    Public Property CustomerPostalCode() As String
        Get
            Return _CustomerPostalCode
        End Get
        Set(value As String)
            _CustomerPostalCode = value
        End Set
    End Property

    Private _CustomerCountry As String = String.Empty
    Public Property CustomerCountry() As String
        Get
            Return _CustomerCountry
        End Get
        Set(value As String)
            _CustomerCountry = value
        End Set
    End Property

    Private _CustomerEMail As String = String.Empty
    Public Property CustomerEMail() As String
        Get
            Return _CustomerEMail
        End Get
        Set(value As String)
            _CustomerEMail = value
        End Set
    End Property

    Private _CustomerPhone As String = String.Empty
    Public Property CustomerPhone() As String
        Get
            Return _CustomerPhone
        End Get
        Set(value As String)
            _CustomerPhone = value
        End Set
    End Property

    Private _CustomerIPAddress As String = String.Empty
    Public Property CustomerIPAddress() As String
        Get
            Return _CustomerIPAddress
        End Get
        Set(value As String)
            _CustomerIPAddress = value
        End Set
    End Property

    ''' <summary>
    ''' Card data is held as raw strings with no length or format check in this class.
    ''' </summary>
    Private _creditCardNumber As String = String.Empty
    Public Property CreditCardNumber() As String
        Get
            Return _creditCardNumber
        End Get
        Set(value As String)
            _creditCardNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Expiry month and year are strings, so a value such as "7" versus "07" is whatever the caller
    ''' supplied, and any consumer must accept that form.
    ''' </summary>
    Private _creditCardExpMonth As String = String.Empty
    Public Property CreditCardExpMonth() As String
        Get
            Return _creditCardExpMonth
        End Get
        Set(value As String)
            _creditCardExpMonth = value
        End Set
    End Property

    Private _creditCardExpYear As String = String.Empty
    Public Property CreditCardExpYear() As String
        Get
            Return _creditCardExpYear
        End Get
        Set(value As String)
            _creditCardExpYear = value
        End Set
    End Property

    Private _creditCardCVV As String = String.Empty

    Public Property CreditCardCVV() As String
        Get
            Return _creditCardCVV
        End Get
        Set(value As String)
            _creditCardCVV = value
        End Set
    End Property

    Private _TransactionCurrency As String = String.Empty
    Public Property TransactionCurrency() As String
        Get
            Return _TransactionCurrency
        End Get
        Set(value As String)
            _TransactionCurrency = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal with no initializer, so an unset amount is 0D, and nothing here rejects zero or
    ''' negative values.
    ''' </summary>
    Private _transactionAmount As Decimal
    Public Property TransactionAmount() As Decimal
        Get
            Return _transactionAmount
        End Get
        Set(value As Decimal)
            _transactionAmount = value
        End Set
    End Property


    ''' <summary>
    ''' Starts empty, so a blank token cannot be told apart from one that was never set.
    ''' </summary>
    Private _originalRequestToken As String = String.Empty
    Public Property OriginalRequestToken() As String
        Get
            Return _originalRequestToken
        End Get
        Set(value As String)
            _originalRequestToken = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False when never assigned.
    ''' </summary>
    Private _tokenizeSale As Boolean
    Public Property TokenizeSale() As Boolean
        Get
            Return _tokenizeSale
        End Get
        Set(value As Boolean)
            _tokenizeSale = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike its neighbours, this field has no initializer, so CardType reads as Nothing until set
    ''' and callers should not assume "".
    ''' </summary>
    Private _CardType As String
    Public Property CardType() As String
        Get
            Return _CardType
        End Get
        Set(value As String)
            _CardType = value
        End Set
    End Property

    Private _PaypalToken As String = String.Empty
    Public Property PaypalToken() As String
        Get
            Return _PaypalToken
        End Get
        Set(value As String)
            _PaypalToken = value
        End Set
    End Property
    Private _PaypalPayorId As String = String.Empty
    Public Property PaypalPayorId() As String
        Get
            Return _PaypalPayorId
        End Get
        Set(value As String)
            _PaypalPayorId = value
        End Set
    End Property
    Private _PaypalTransactionId As String = String.Empty
    Public Property PaypalTransactionId() As String
        Get
            Return _PaypalTransactionId
        End Get
        Set(value As String)
            _PaypalTransactionId = value
        End Set
    End Property

    ''' <summary>
    ''' The backing field name differs from the property name. Field-based serializers record
    ''' _PaypalSelected, while code and property-based serializers see IsPaypalSelected, so renaming
    ''' either one affects different consumers.
    ''' </summary>
    Private _PaypalSelected As Boolean = False
    Public Property IsPaypalSelected() As Boolean
        Get
            Return _PaypalSelected
        End Get
        Set(value As Boolean)
            _PaypalSelected = value
        End Set
    End Property

    ''' <summary>
    ''' The string identifiers PaymentHandler, MerchantLogon and MerchantID are independent of the
    ''' htPaymentHandler and htMerchant tables below. Nothing in this class keeps the string and
    ''' table forms consistent.
    ''' </summary>
    Private _PaymentHandler As String = String.Empty
    Public Property PaymentHandler() As String
        Get
            Return _PaymentHandler
        End Get
        Set(value As String)
            _PaymentHandler = value
        End Set
    End Property

    Private _MerchantLogon As String = String.Empty
    Public Property MerchantLogon() As String
        Get
            Return _MerchantLogon
        End Get
        Set(value As String)
            _MerchantLogon = value
        End Set
    End Property

    Private _MerchantID As String = String.Empty
    Public Property MerchantID() As String
        Get
            Return _MerchantID
        End Get
        Set(value As String)
            _MerchantID = value
        End Set
    End Property

    ''' <summary>
    ''' The Calnenix reference fields are free-form strings that this class carries through
    ''' unchanged and never checks.
    ''' </summary>
    Private _CalnenixReferenceCode As String = String.Empty
    Public Property CalnenixReferenceCode() As String
        Get
            Return _CalnenixReferenceCode
        End Get
        Set(value As String)
            _CalnenixReferenceCode = value
        End Set
    End Property

    Private _calnenixCustomerIDReference As String = String.Empty
    Public Property CalnenixCustomerIDReference() As String
        Get
            Return _calnenixCustomerIDReference
        End Get
        Set(value As String)
            _calnenixCustomerIDReference = value
        End Set
    End Property


    Private _calnenixOrderNoReference As String = String.Empty
    Public Property CalnenixOrderNoReference() As String
        Get
            Return _calnenixOrderNoReference
        End Get
        Set(value As String)
            _calnenixOrderNoReference = value
        End Set
    End Property

    Private _CalnenixUser As String = String.Empty
    Public Property CalnenixUser() As String
        Get
            Return _CalnenixUser
        End Get
        Set(value As String)
            _CalnenixUser = value
        End Set
    End Property

    ''' <summary>
    ''' Both tables start as Nothing and the getters hand back the stored reference. A caller that
    ''' reads one and adds entries therefore changes this request's contents, and any reader must
    ''' check for Nothing first.
    ''' </summary>
    Private _htPaymentHandler As Collections.Hashtable
    Public Property htPaymentHandler() As Collections.Hashtable
        Get
            Return _htPaymentHandler
        End Get
        Set(value As Collections.Hashtable)
            _htPaymentHandler = value
        End Set
    End Property

    Private _htMerchant As Collections.Hashtable
    Public Property htMerchant() As Collections.Hashtable
        Get
            Return _htMerchant
        End Get
        Set(value As Collections.Hashtable)
            _htMerchant = value
        End Set
    End Property

    ''' <summary>
    ''' Auto-implemented and uninitialised, so ExtendedData is Nothing until assigned. Whether key
    ''' lookups ignore case depends on the comparer of the dictionary that is supplied.
    ''' </summary>
    Public Property ExtendedData As System.Collections.Generic.IDictionary(Of String, String)

#End Region

End Class
End Namespace
