Namespace FundRaisingInfo
''' <summary>
''' Account defaults are keyed by OrganizationId, OrganizationUnitId and Fund, matching the
''' collection's Fill. Each general ledger account (AR, agency deferred discount, agency discount,
''' prepaid liability, write off, revenue and deferred revenue) is exposed as an ICode and as a
''' String. ARAccountCompanyNumber is a plain String with no code form. AccountMaster is read-only
''' and gives the general ledger account master detail. Audit fields and ConcurrencyId cannot be set
''' through this contract.
''' </summary>
Public Interface IFundRaisingFundProductAccountDefault
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    ''' <summary>
    ''' Gets the owner organization ID.
    ''' </summary>
    Property OrganizationId As String

    ''' <summary>
    ''' Gets the owner organization unit ID.
    ''' </summary>
    Property OrganizationUnitId As String

    ''' <summary>
    ''' Gets or sets the fund.
    ''' </summary>
    Property Fund As String

    ''' <summary>
    ''' Gets or sets the company number.
    ''' </summary>
    Property ARAccountCompanyNumber As String

    ''' <summary>
    ''' Gets or sets the user ID (or similar) that represents who added this record.
    ''' </summary>
    ReadOnly Property AddedBy As String


    ''' <summary>
    ''' Gets or sets the timestamp for when this record was added.
    ''' </summary>
    ReadOnly Property AddedOn As DateTime

    ''' <summary>
    ''' Gets or sets the user ID (or similar) that represents who most recently changed this
    ''' record.
    ''' </summary>
    ReadOnly Property ChangedBy As String

    ''' <summary>
    ''' Gets or sets the timestamp for when this record was most recently changed.
    ''' </summary>
    ReadOnly Property ChangedOn As DateTime

    ''' <summary>
    ''' Gets or sets the value used to determine if the object on the client is out-of-date with
    ''' persisted data.
    ''' </summary>
    ReadOnly Property ConcurrencyId As Long

    ''' <summary>
    ''' Gets or sets the AR account.
    ''' </summary>
    Property ARAccount As Core.ICode

    ''' <summary>
    ''' Gets or sets the AR account string.
    ''' </summary>
    Property ARAccountString As String

    ''' <summary>
    ''' Gets or sets the agency deffered discount account.
    ''' </summary>
    Property AgencyDeferredDiscAccount As Core.ICode

    ''' <summary>
    ''' Gets or sets the agency deffered discount account string.
    ''' </summary>
    Property AgencyDeferredDiscAccountString As String

    ''' <summary>
    ''' Gets or sets the agency discount account.
    ''' </summary>
    Property AgencyDiscAccount As Core.ICode

    ''' <summary>
    ''' Gets or sets the agency discount account string.
    ''' </summary>
    Property AgencyDiscAccountString As String

    ''' <summary>
    ''' Gets or sets the prepaid liability account.
    ''' </summary>
    Property PplAccount As Core.ICode

    ''' <summary>
    ''' Gets or sets the prepaid liability account string.
    ''' </summary>
    Property PplAccountString As String

    ''' <summary>
    ''' Gets or sets the write off account.
    ''' </summary>
    Property WriteoffAccount As Core.ICode

    ''' <summary>
    ''' Gets or sets the write off account string.
    ''' </summary>
    Property WriteoffAccountString As String

    ''' <summary>
    ''' Gets or sets the revenue account.
    ''' </summary>
    Property RevenueAccount As Core.ICode

    ''' <summary>
    ''' Gets or sets the revenue account string.
    ''' </summary>
    Property RevenueAccountString As String

    ''' <summary>
    ''' Gets or sets the deffered revenue account.
    ''' </summary>
    Property DeferredRevenueAccount As Core.ICode

    ''' <summary>
    ''' Gets or sets the deffered revenue account string.
    ''' </summary>
    Property DeferredRevenueAccountString As String

    ''' <summary>
    ''' Gets or sets the detail of the fund raising account master.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property AccountMaster As CALNENIX.API.GeneralLedgerInfo.IGLAccountMaster

#End Region

End Interface
End Namespace
