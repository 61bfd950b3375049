' One payment profile for a customer's card. It holds a profile reference and date, the payment
' handler code pair, a merchant id, the card reference and billing details, plus read-only audit
' fields. Expiry is exposed through read-only checks on the card, on the profile and on whether
' the expiration date may change. Further card attributes, such as type, prepaid flag and source
' country, sit after the table region.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.Cache
Imports CALNENIX.API.Validation
Imports CALNENIX.API.CommerceInfo
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.Shared.Utils
Namespace CustomerInfo

    Public Interface ICustomerCreditCardProfile
        Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties"

#Region " From tt_a_cust_cc_profile table"

        Property CustomerCreditCardProfileId() As Long
        Property ProfileReference() As String
        Property ProfileDate() As Date
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property PaymentHandler() As CALNENIX.API.Core.ICode
        Property PaymentHandlerString() As String
        Property MerchantId() As String
        ''' <summary>
        ''' CCReference is settable on the profile, unlike the read-only CCReference on
        ''' ICustomerCreditCard.
        ''' </summary>
        Property CCReference() As String
        Property CCExpirationDate() As Date
        Property CCName() As String
        Property CCAddress1() As String
        Property CCCity() As String
        Property CCState() As String
        Property CCPostalCode() As String
        Property CCStartDate() As Date
        Property CCIssuerNumber() As Decimal
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

#End Region

        ''' <summary>
        ''' Country is an ICode pair here but a plain String on ICustomerCreditCard.
        ''' </summary>
        Property CCCountryCode() As CALNENIX.API.Core.ICode
        Property CCCountryCodeString() As String
        Property PartialCCAccountNumber() As String
        Property ProfileReferenceType() As String
        ReadOnly Property IsCardExpired() As Boolean
        ReadOnly Property IsProfileExpired() As Boolean
        ReadOnly Property IsExpirationDateChangeAllowed() As Boolean

#End Region

        Property CardType As String
        Property PrepaidCardFlag As Boolean
        Property AffluenceIndicator As String
        Property CardholderType As String
        Property SourceCountry As String

    End Interface


End Namespace
