' Declares fundraising settings attached to a product by its Long id: a matching-gift product id,
' a recurring-gift flag, and default acknowledgement letters, salutation and signor.
Namespace FundRaisingInfo
Public Interface IFundRaisingProduct
    Inherits CALNENIX.API.Core.IBusinessObject

    Property ProductId() As Long
    Property MatchingGiftProductId() As Long
    Property AllowRecurringGiftFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' ProductInfo and MatchingGiftProductInfo return the full IProduct objects for the two Long
    ''' ids above.
    ''' </summary>
    ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct
    ReadOnly Property MatchingGiftProductInfo() As CALNENIX.API.ProductInfo.IProduct
    ''' <summary>
    ''' Each default here is an ICode paired with a same-named String property, the pattern these
    ''' interfaces use for coded values.
    ''' </summary>
    Property DefaultSoftCreditAckStandardLetterId() As CALNENIX.API.Core.ICode
    Property DefaultSoftCreditAckStandardLetterIdString() As String
    Property DefaultHardCreditAckStandardLetterId() As CALNENIX.API.Core.ICode
    Property DefaultHardCreditAckStandardLetterIdString() As String
    Property DefaultSalutationCode() As CALNENIX.API.Core.ICode
    Property DefaultSalutationCodeString() As String
    Property DefaultAckLetterSignorCode() As CALNENIX.API.Core.ICode
    Property DefaultAckLetterSignorCodeString() As String
    Property TributeDonationContactAcknowledgementLetterId() As CALNENIX.API.Core.ICode
    Property TributeDonationContactAcknowledgementLetterIdString() As String

End Interface
End Namespace
