Imports System.Collections.Generic


Namespace FundRaisingInfo
''' <summary>
''' Credits are keyed by FundRaisingHouseholdCreditId and tie a household, by CustomerHouseholdId,
''' to an order line through OrderNumber and OrderLineNumber together. The solicitor is named by a
''' master and sub customer ID pair. ManualCreditFlag and SoftCreditFlag are independent settable
''' Booleans. Record type, acknowledgement letter, standard letter, salutation and signor are each
''' held as an ICode and as a String. Campaign, Fund and Appeal are String keys whose detail comes
''' read-only through CampaignInfo, FundInfo and AppealInfo. Audit fields and ConcurrencyId cannot
''' be set.
''' </summary>
Public Interface IFundRaisingHouseholdCredit
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    ''' <summary>
    ''' Gets the credit application list ID.
    ''' </summary>
    Property FundRaisingHouseholdCreditId As Long
    ''' <summary>
    ''' Gets or sets the owner organization ID.
    ''' </summary>
    Property OrganizationId As String

    ''' <summary>
    ''' Gets or sets the owner organization unit ID.
    ''' </summary>
    Property OrganizationUnitId As String
    ''' <summary>
    ''' Gets or sets the customer household ID.
    ''' </summary>
    Property CustomerHouseholdId As String
    ''' <summary>
    ''' Gets or sets the transaction date as of the credit.
    ''' </summary>
    Property TransactionDate As Date
    ''' <summary>
    ''' Gets or sets a value indicating whether the credit has been applied manually.
    ''' </summary>
    Property ManualCreditFlag As Boolean
    ''' <summary>
    ''' Gets or sets the product ID.
    ''' </summary>
    Property ProductId As Long
    ''' <summary>
    ''' Gets or sets the order entry system order number.
    ''' </summary>
    Property OrderNumber As String
    ''' <summary>
    ''' Gets or sets the order entry system order line number.
    ''' </summary>
    Property OrderLineNumber As Integer
    ''' <summary>
    ''' Gets or sets the campaign ID.
    ''' </summary>
    Property Campaign As String
    ''' <summary>
    ''' Gets or sets the fund ID.
    ''' </summary>
    Property Fund As String
    ''' <summary>
    ''' Gets or sets the appeal ID.
    ''' </summary>
    Property Appeal As String
    ''' <summary>
    ''' Gets or sets the appeal activity code.
    ''' </summary>
    Property AppealActivityCode As Core.ICode
    ''' <summary>
    ''' Gets or sets the appeal activity in string format.
    ''' </summary>
    Property AppealActivityCodeString As String
    ''' <summary>
    ''' Gets or sets the customer master customer ID of the solicitor.
    ''' </summary>
    Property SolicitorMasterCustomer As String
    ''' <summary>
    ''' Gets or sets the customer sub customer ID of the solicitor.
    ''' </summary>
    Property SolicitorSubCustomer As Integer
    ''' <summary>
    ''' Gets or sets the description.
    ''' </summary>
    Property Description As String
    ''' <summary>
    ''' Gets or sets the credit amount.
    ''' </summary>
    Property CreditAmount As Decimal
    ''' <summary>
    ''' Gets or sets the acknowledgement letter print date.
    ''' </summary>
    Property AckLetterPrintDate As Date
    ''' <summary>
    ''' Gets or sets the acknowledgement letter code.
    ''' </summary>
    Property AckLetterCode As Core.ICode
    ''' <summary>
    ''' Gets or sets the acknowledgement letter code in string format.
    ''' </summary>
    Property AckLetterCodeString As String
    ''' <summary>
    ''' Gets or sets the name to receive the acknowledgement.
    ''' </summary>
    Property DonorName As String
    ''' <summary>
    ''' Gets or sets the comments.
    ''' </summary>
    Property Comments As String
    ''' <summary>
    ''' Gets the concurrency id.
    ''' </summary>
    ReadOnly Property ConcurrencyId As Long

    ''' <summary>
    ''' Gets or sets the record type code.
    ''' </summary>
    Property RecordTypeCode As Core.ICode
    ''' <summary>
    ''' Gets or sets the record type code in string format.
    ''' </summary>
    Property RecordTypeCodeString As String
    ''' <summary>
    ''' Gets or sets the standard letter line ID for acknowledgements.
    ''' </summary>
    Property AckStandardLetterId As Core.ICode
    ''' <summary>
    ''' Gets or sets the standard letter line ID for acknowledgements in string format.
    ''' </summary>
    Property AckStandardLetterIdString As String
    ''' <summary>
    ''' Gets or sets the text of the salutation.
    ''' </summary>
    Property SalutationTypeCode As Core.ICode
    ''' <summary>
    ''' Gets or sets the text of the salutation in string format.
    ''' </summary>
    Property SalutationTypeCodeString As String
    ''' <summary>
    ''' Gets or sets the acknowledgement letter signor code.
    ''' </summary>
    Property AckLetterSignorCode As Core.ICode
    ''' <summary>
    ''' Gets or sets the acknowledgement letter signor in string format.
    ''' </summary>
    Property AckLetterSignorCodeString As String
    ''' <summary>
    ''' Gets or sets the user ID (or similar) that represents who add this record.
    ''' </summary>
    ReadOnly Property AddedBy As String
    ''' <summary>
    ''' Gets or sets the timestamp for when this record was added.
    ''' </summary>
    ReadOnly Property AddedOn As DateTime
    ''' <summary>
    ''' Gets or sets the user ID (or similar) that represents who most recently changed this record.
    ''' </summary>
    ReadOnly Property ChangedBy As String
    ''' <summary>
    ''' Gets or sets the timestamp for when this record was most recently changed.
    ''' </summary>
    ReadOnly Property ChangedOn As DateTime

    ''' <summary>
    ''' Solicitor team is a plain settable String, apart from the solicitor customer ID pair.
    ''' </summary>
    Property SolicitorTeam As String
    ''' <summary>
    ''' Gets the extended detail for the product.
    ''' </summary>
    ReadOnly Property ProductInfo As ProductInfo.IProduct
    ''' <summary>
    ''' Gets the extended detail for the order detail.
    ''' </summary>
    ReadOnly Property OrderDetailInfo As OrderInfo.IOrderDetail
    ''' <summary>
    ''' Gets the extended detail for the standard letter.
    ''' </summary>
    ReadOnly Property LetterInfo As ApplicationInfo.IApplicationStandardLetter
    ''' <summary>
    ''' Gets the extended detail for the appeal.
    ''' </summary>
    ReadOnly Property AppealInfo As IFundRaisingAppeal
    ''' <summary>
    ''' Gets the extended detail for the campaign.
    ''' </summary>
    ReadOnly Property CampaignInfo As IFundRaisingCampaign
    ''' <summary>
    ''' Gets the extended detail for the fund.
    ''' </summary>
    ReadOnly Property FundInfo As IFundRaisingFund
    ''' <summary>
    ''' Gets the extended detail for the fund raising product.
    ''' </summary>
    ReadOnly Property FndProductInfo As IFundRaisingProduct
    ''' <summary>
    ''' Recipient name is read-only.
    ''' </summary>
    ReadOnly Property CreditRecipientName As String
    ''' <summary>
    ''' Gets or sets the credit is a Soft Credit.
    ''' </summary>
    Property SoftCreditFlag As Boolean
    ''' <summary>
    ''' Gets the extended detail for the Household.
    ''' </summary>
    ReadOnly Property HouseholdInfo As CustomerInfo.ICustomerHousehold

    ''' <summary>
    ''' Read-only String form of the settable Integer OrderLineNumber.
    ''' </summary>
    ReadOnly Property OrderLineNumberString As String
    ''' <summary>
    ''' Gets the product type desription
    ''' </summary>
    ReadOnly Property ProductTypeDescription As String

    ''' <summary>
    ''' Product type is a settable plain String, while ProductTypeDescription is read-only.
    ''' </summary>
    Property ProductTypeCode As String
#End Region

End Interface
End Namespace
