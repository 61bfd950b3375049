' Declares one customer opt-in record. It holds the customer and organization keys, the option
' type and product, and the opt-in, expiry and opt-out dates with a reason. It also holds
' communication, delivery and address preferences. Most codes appear twice, as an ICode property
' and as a String property with the same name plus a String suffix. Read-only members expose audit
' data and related objects. ICustomerOptIns holds these records.
Imports CALNENIX.API.Core


Namespace CustomerInfo

    Public Interface ICustomerOptIn
        Inherits IBusinessObject

        Property CustomerOptInId() As Long
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property OptionTypeCode() As ICode
        Property OptionTypeCodeString() As String

        Property ProductId() As Long
        Property OptionDescription() As String
        Property OptedInFlag() As Boolean
        Property OptedInDate() As Date
        Property OptInExpirationDate() As Date
        Property OptedOutDate() As Date
        Property OptOutReasonCode() As ICode
        Property OptOutReasonCodeString() As String
        Property CommunicationChoiceCode() As ICode
        Property CommunicationChoiceCodeString() As String
        Property EmailFaxUseCode() As ICode
        Property EmailFaxUseCodeString() As String
        Property PreferredCommunicatinSeq() As Long
        Property AddressUseCode() As ICode
        Property AddressUseCodeString() As String
        Property PreferredAddressId() As Long
        Property Comments() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' The customer, subscriptions, marketing option view and address links are read-only, so
        ''' they cannot be replaced through this interface.
        ''' </summary>
        ReadOnly Property CustomerInfo() As ICustomer
        ReadOnly Property OrderMbrSubscriptions() As CALNENIX.API.OrderInfo.IOrderMembershipSubscriptions
        ReadOnly Property MarketingOptInOptionsView() As CALNENIX.API.MarketingInfo.IMarketingOptInOptionsView
        ReadOnly Property CustomerAddress() As ICustomerAddress

        ''' <summary>
        ''' The check takes the method as a plain String and returns a Boolean, so a value can be
        ''' tested before it is assigned to the String PreferredCommunicationMethodCode.
        ''' </summary>
        Function IsPreferredCommunicationMethodValid(ByVal PreferredCommMethod As String) As Boolean
        Property PreferredCommunicationMethodCode() As String
        Property DeliveryMethodCode() As String
        ''' <summary>
        ''' The delivery method list is read-only and typed ICodeList, while DeliveryMethodCode
        ''' beside it is a writable String.
        ''' </summary>
        ReadOnly Property DeliveryMethodCodeList() As ICodeList
        Property PreferredAddressTypeCode() As String
        Property OptionShortName() As ICode
        Property OptionShortNameString() As String
        Property OptionShortSubName() As ICode
        Property OptionShortSubNameString() As String

    End Interface


End Namespace
