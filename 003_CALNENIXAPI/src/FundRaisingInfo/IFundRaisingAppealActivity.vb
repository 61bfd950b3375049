' Declares the activities run under a fund raising appeal and their collection, which Fill loads
' by a single FundRaisingAppealActivityId. An activity names its appeal by OrganizationId,
' OrganizationUnitId and Appeal, the key of IFundRaisingAppeal. AppealInfo returns an
' IFundRaisingAppeal, while IFundRaisingAppeal.Activities returns this collection, so the two
' types refer to each other.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingAppealActivities
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingAppealActivity
        Function CreateNew() As IFundRaisingAppealActivity
        Overloads Function AddNew() As IFundRaisingAppealActivity
        Overloads Function Add(ByVal Item As IFundRaisingAppealActivity) As Integer
        Overloads Sub Remove(ByVal Item As IFundRaisingAppealActivity)

        Overloads Sub Fill(ByVal FundRaisingAppealActivityId As Long)

    End Interface

    Public Interface IFundRaisingAppealActivity
        Inherits IBusinessObject

        Property FundRaisingAppealActivityId() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property Appeal() As String
        Property ActivityDate() As Date
        Property AppealActivityCode() As Core.ICode
        Property AppealActivityCodeString() As String
        Property Description() As String
        Property ContactCount() As Integer
        Property Campaign() As String
        Property Fund() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Details returns customer activities from the CustomerInfo namespace as a read-only
        ''' collection.
        ''' </summary>
        ReadOnly Property Details() As CustomerInfo.ICustomerActivities
        ''' <summary>
        ''' ListCode, KeyCode and MarketCode are settable Strings. The read-only marketing lookups
        ''' below return mail, market and list master objects from the MarketingInfo namespace.
        ''' </summary>
        Property ListCode() As String
        Property KeyCode() As String
        Property MarketCode() As String
        ReadOnly Property AppealInfo() As IFundRaisingAppeal
        ReadOnly Property MarketingMailMasterInfo() As CALNENIX.API.MarketingInfo.IMarketingMailMaster
        ReadOnly Property MarketingMarketMasterInfo() As CALNENIX.API.MarketingInfo.IMarketingMarketMaster
        ReadOnly Property MarketingListMasterInfo() As CALNENIX.API.MarketingInfo.IMarketingListMaster
    End Interface

End Namespace
