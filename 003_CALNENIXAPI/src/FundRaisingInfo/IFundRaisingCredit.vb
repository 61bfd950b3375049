' Contract for a fundraising credit record. It ties a customer, by master and sub id, to an amount
' and a transaction date, plus optional product and order line references. It also holds campaign,
' fund and appeal keys, a solicitor, and acknowledgement letter settings. Key fields hold raw ids
' or strings, and matching read-only *Info properties return the related customer, product, order
' detail, letter, appeal, campaign, fund and fundraising product objects. Codes come as paired
' ICode and String properties.
Option Strict Off
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.OrderInfo

Namespace FundRaisingInfo
Public Interface IFundRaisingCredit
    Inherits IBusinessObject

    '****************************************************************************************
    'Data Properties
    '****************************************************************************************
    Property FundRaisingCreditId() As Long
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    Property TransactionDate() As Date
    Property PaymentBasedFlag() As Boolean
    ''' <summary>
    ''' SoftCreditFlag marks a credit as soft. IFundRaisingCredits exposes separate TotalHardCredits
    ''' and TotalSoftCredits sums over its members.
    ''' </summary>
    Property SoftCreditFlag() As Boolean
    ''' <summary>
    ''' Product id, order number and order line number together point at an order line, and
    ''' ProductInfo and OrderDetailInfo below return the objects for them.
    ''' </summary>
    Property ProductId() As Long
    Property OrderNumber() As String
    Property OrderLineNumber() As Integer
    Property Campaign() As String
    Property Fund() As String
    Property Appeal() As String
    Property AppealActivityCode() As ICode
    Property AppealActivityCodeString() As String
    Property SolicitorMasterCustomer() As String
    Property SolicitorSubCustomer() As Integer
    Property Description() As String
    Property CreditAmount() As Decimal
    Property CreditTypeCode() As ICode
    Property CreditTypeCodeString() As String
    Property AckLetterPrintDate() As Date
    Property AckLetterCode() As ICode
    Property AckLetterCodeString() As String
    Property DonorName() As String
    Property Comments() As String 'Narrative
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property CreditRoleCode() As ICode
    Property CreditRoleCodeString() As String
    Property RecordTypeCode() As ICode
    Property RecordTypeCodeString() As String

    '****************************************************************************************
    'Linkage to parent business objects
    '****************************************************************************************
    ReadOnly Property CustomerInfo() As ICustomer
    ''' <summary>
    ''' ParentProduct and ProductCode are settable strings kept beside the numeric ProductId.
    ''' </summary>
    Property ParentProduct() As String
    Property ProductCode() As String

    Property SolicitorTeam() As String
    ReadOnly Property CreditRecipientName() As String    'DonorName or ProductDesc or LetterDesc or TributeDesc depending on recordTypecode

    '****************************************************************************************
    'View Props
    '****************************************************************************************
    Property ProductTypeCode() As String
    ''' <summary>
    ''' ProductTypeDescription is getter-only while ProductTypeCode can be set, so the description
    ''' is supplied by the implementer rather than by callers.
    ''' </summary>
    ReadOnly Property ProductTypeDescription() As String
    ReadOnly Property ProductInfo() As IProduct
    ReadOnly Property OrderDetailInfo() As IOrderDetail

    '****************************************************************************************
    'Column for Acknowledgement Standard Letter Id
    '****************************************************************************************
    Property AckStandardLetterId() As ICode
    Property AckStandardLetterIdString() As String
    Property SalutationTypeCode() As ICode
    Property SalutationTypeCodeString() As String
    Property AckLetterSignorCode() As ICode
    Property AckLetterSignorCodeString() As String
    ReadOnly Property LetterInfo() As IApplicationStandardLetter

    '*************************************
    ' Gift Foreign Keys
    '*************************************
    ReadOnly Property AppealInfo() As IFundRaisingAppeal
    ReadOnly Property CampaignInfo() As IFundRaisingCampaign
    ReadOnly Property FundInfo() As IFundRaisingFund
    ''' <summary>
    ''' FndProductInfo returns the fundraising-side IFundRaisingProduct, distinct from ProductInfo
    ''' above, which returns the general IProduct.
    ''' </summary>
    ReadOnly Property FndProductInfo() As IFundRaisingProduct

  End Interface
End Namespace
