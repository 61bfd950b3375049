' Declares the link between a membership product and rate and a subscription product and rate.
' Each side is given as a product id plus a rate structure and a rate code, in both ICode and
' String forms. The record also carries effective dates, read-only audit values and read-only
' details of the subscribed product.
Namespace MembershipInfo
Partial Public Interface IMembershipRateSubscription
    Inherits CALNENIX.API.Core.IBusinessObject

    Property ProductId() As Long
    Property RateStructure() As CALNENIX.API.Core.ICode
    Property RateStructureString() As String
    Property RateCode() As CALNENIX.API.Core.ICode
    Property RateCodeString() As String
    Property SubProductId() As Long
    Property SubRateStructure() As CALNENIX.API.Core.ICode
    Property SubRateStructureString As String
    Property SubRateCode() As CALNENIX.API.Core.ICode
    Property SubRateCodeString() As String
    Property AssociatesFlag() As Boolean


    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long

    Property ShipViaCode() As CALNENIX.API.Core.ICode
    Property ShipViaCodeString() As String


    'Parent record
    ReadOnly Property Product() As CALNENIX.API.ProductInfo.IProduct
    'Subscription related product fields
    ReadOnly Property SubscriptionProduct() As CALNENIX.API.ProductInfo.IProduct
    ReadOnly Property SubscriptionParentProduct() As String
    ReadOnly Property SubscriptionProductCode() As String
    Property SubscriptionProductDescription() As String
    ''' <summary>
    ''' EffectiveBeginDate and EffectiveEndDate can be set, while ActiveFlag below is read-only.
    ''' </summary>
    Property EffectiveBeginDate() As DateTime
    Property EffectiveEndDate() As DateTime
    ReadOnly Property ActiveFlag() As Boolean
    ''' <summary>
    ''' The record's own id can be set here, alongside ProductId and SubProductId for the two sides.
    ''' </summary>
    Property MembershipRateSubscriptionID() As Long
    ReadOnly Property PrintEditionFlag() As Boolean
    ReadOnly Property DigitalEditionFlag() As Boolean
    ReadOnly Property AlternateSubscriptionProductDescription() As String
    Property MemberPriceAllocatedToSubscriptionBenifit() As Decimal
    Function SetEndDateForPreviousRecord() As Boolean
End Interface
End Namespace
