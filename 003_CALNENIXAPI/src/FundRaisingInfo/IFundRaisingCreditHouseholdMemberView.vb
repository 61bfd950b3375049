' Read-only view joining a household member with one fundraising credit of that member's customer.
' The member is given by member id, household id and last-first name. It exposes a subset of the
' IFundRaisingCredit fields, including SoftCreditFlag and AckLetterPrintDate but no
' acknowledgement letter codes, solicitor or record type. ProductInfo and OrderDetailInfo provide
' navigation, and every property is getter-only.
Option Strict Off
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.OrderInfo

Namespace FundRaisingInfo
Public Interface IFundRaisingCreditHouseholdMemberView
    Inherits IBusinessObject

    '****************************************************************************************
    'Data Properties
    '****************************************************************************************
    ReadOnly Property CustomerHouseholdMemberId() As Long
    ReadOnly Property CustomerHouseholdId() As String
    ReadOnly Property LastFirstName() As String
    ''' <summary>
    ''' FundRaisingCreditId links the row to an IFundRaisingCredit and has the Long type taken by
    ''' the view list's Fill.
    ''' </summary>
    ReadOnly Property FundRaisingCreditId() As Long
    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property MasterCustomerId() As String
    ReadOnly Property SubCustomerId() As Integer
    ReadOnly Property TransactionDate() As Date
    ReadOnly Property SoftCreditFlag() As Boolean
    ReadOnly Property Campaign() As String
    ReadOnly Property Fund() As String
    ReadOnly Property Appeal() As String
    ReadOnly Property Description() As String
    ReadOnly Property CreditAmount() As Decimal
    ReadOnly Property CreditTypeCode() As ICode
    ReadOnly Property CreditTypeCodeString() As String
    ReadOnly Property AckLetterPrintDate() As Date
    ReadOnly Property Comments() As String                      'Narrative
    ReadOnly Property CreditRoleCode() As ICode
    ReadOnly Property CreditRoleCodeString() As String
    ReadOnly Property ProductTypeDescription() As String

    '****************************************************************************************
    'View Props
    '****************************************************************************************
    ReadOnly Property ProductId() As Long
    ReadOnly Property OrderNumber() As String
    ReadOnly Property OrderLineNumber() As Integer
    ReadOnly Property ProductTypeCode() As String
    ''' <summary>
    ''' ProductInfo and OrderDetailInfo return the related product and order line objects for
    ''' ProductId and the order number and line.
    ''' </summary>
    ReadOnly Property ProductInfo() As IProduct
    ReadOnly Property OrderDetailInfo() As IOrderDetail
    ReadOnly Property DonorName() As String

  End Interface
End Namespace
