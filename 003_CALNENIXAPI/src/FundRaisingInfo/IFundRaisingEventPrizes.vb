' Declares a prize level and its collection. A prize belongs to an organization unit and an event
' detail, holds a level amount with AmountRequiredFlag, a notification percent and a validity
' window, and names a vendor as a master and sub customer key. Through PrizeOptions it reaches its
' IFundRaisingEventPrizeOptions, which are linked back by the same FundRaisingEventPrizeId.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingEventPrize
    Inherits IBusinessObject

    Property FundRaisingEventPrizeId() As Long
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property PrizeDescription() As String
    Property AmountRequiredFlag() As Boolean
    ''' <summary>
    ''' PrizeLevelAmount and NotificationPercent are both Decimal.
    ''' </summary>
    Property PrizeLevelAmount() As Decimal
    Property NotificationPercent() As Decimal
    Property PrizeVendorMasterCustomerId() As String  'VendorMasterCustomerId
    Property PrizeVendorSubCustomerId() As Integer
    Property FundRaisingEventDetailId() As Long
    Property ValidToDate() As DateTime
    Property Comments() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' PrizeVendor is typed as ICustomer and sits beside the PrizeVendor master and sub ids.
    ''' </summary>
    ReadOnly Property PrizeVendor() As CALNENIX.API.CustomerInfo.ICustomer
    ReadOnly Property EventDetail() As IFundRaisingEventDetail
    ReadOnly Property PrizeOptions() As IFundRaisingEventPrizeOptions
    Property ValidFromDate() As DateTime
    Property ActiveFlag() As Boolean

End Interface
Public Interface IFundRaisingEventPrizes
    Inherits IBusinessObjectCollection

    Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventPrize

    Function CreateNew() As IFundRaisingEventPrize

    Function AddNew() As IFundRaisingEventPrize

    Overloads Function Add(ByVal Item As IFundRaisingEventPrize) As Integer

    Overloads Sub Remove(ByVal Item As IFundRaisingEventPrize)

    Overloads Sub Fill(ByVal FundRaisingEventPrizeId As Long)

End Interface

End Namespace
