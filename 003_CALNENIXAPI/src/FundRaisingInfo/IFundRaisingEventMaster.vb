' Declares the parent fund-raising event (master) and its collection. A master belongs to an
' organization and unit, has a location and a chapter as two-part customer keys, and owns its
' event details through Details. Copy* properties sit beside ValidateEventBeforeCopy and
' CopyEvent. Other members expose formatted date and time Strings, task views split into
' completed, incomplete and unassigned, and auction data.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingEventMaster
    Inherits IBusinessObject

    Property FundRaisingEventMasterId() As Long
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property EventTypeCode() As ICode
    Property EventTypeCodeString() As String
    Property FunctionName() As String
    Property LongDescription() As String
    Property ShortDescription() As String
    Property LocationMasterCustomerId() As String
    Property LocationSubCustomerId() As Integer
    Property LocationName() As String
    Property ChapterMasterCustomerId() As String
    Property ChapterSubCustomerId() As Integer
    Property StartDate() As DateTime
    Property EndDate() As DateTime
    Property FiscalYearCode() As ICode
    Property FiscalYearCodeString() As String
    Property ActiveFlag() As Boolean
    Property ApprovedFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' Details returns IFundRaisingEventDetails, whose items point back here through
    ''' FundRaisingEventMasterId.
    ''' </summary>
    ReadOnly Property Details() As IFundRaisingEventDetails
    ReadOnly Property LocationCustomer() As CALNENIX.API.CustomerInfo.ICustomer
    ReadOnly Property ChapterCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
    ReadOnly Property FundRaisingWalkDetail() As IFundRaisingEventDetail
    ReadOnly Property ApprovalTitle() As String
    ''' <summary>
    ''' The Copy* members hold a name, start and end dates, a fiscal year as both an ICodeList and a
    ''' String, a TBD flag and a demographics flag.
    ''' </summary>
    Property CopyEventName() As String
    Property CopyEventDate() As DateTime
    Property CopyFiscalyearList() As ICodeList
    Property CopyFiscalyear() As String
    Property CopyEventEndDate() As DateTime
    Property CopyTBDFlag() As Boolean
    ''' <summary>
    ''' Start and end are available as formatted Strings split into date and time parts.
    ''' </summary>
    ReadOnly Property FormattedStartDate() As String
    ReadOnly Property FormattedStartTime() As String
    ReadOnly Property FormattedEndDate() As String
    ReadOnly Property FormattedEndTime() As String
    ReadOnly Property PrimarySearchGroupLabelName() As String
    ReadOnly Property WalkDetailInfo() As IFundRaisingEventDetailViewList
    Property CopyDemographics() As Boolean
    ReadOnly Property CompletedTasks() As IFundRaisingEventTasksViewList
    ReadOnly Property IncompleteTasks() As IFundRaisingEventTasksViewList
    ReadOnly Property UnAssignedTasks() As IFundRaisingEventTasksViewList
    Property PrimarySearchGroup() As String  'Participant SearchGroupLabelName

    '*********************************************************************************************************************************
    'Website View Enhancement
    '*********************************************************************************************************************************
    Property LocationCity() As String
    ''' <summary>
    ''' LocationCity, LocationState and ImageUrl are settable Strings, separate from the location
    ''' customer key.
    ''' </summary>
    Property LocationState() As String
    Property FunctionTheme() As String
    Property ImageUrl() As String
    ''' <summary>
    ''' HasAuctionEvents and HasAuctionItems are ReadOnly Booleans.
    ''' </summary>
    ReadOnly Property HasAuctionEvents() As Boolean
    ReadOnly Property HasAuctionItems() As Boolean
    Property WebEnabledFlag() As Boolean
    '********************************************************************************************************************************
    'End of Code Change

    ReadOnly Property AuctionItems() As IFundRaisingAuctionItems
    Property PreviousFundRaisingEventMasterId() As Long
    ReadOnly Property LocationCountryCode() As String
    ''' <summary>
    ''' ValidateEventBeforeCopy returns a String and CopyEvent returns a Long.
    ''' </summary>
    Function ValidateEventBeforeCopy() As String
    Function IsSetupComplete() As Boolean
    Function CopyEvent() As Long
    ''' <summary>
    ''' AddNewWalk returns an IFundRaisingEventDetail, and MakeCaptain takes a registrant id and
    ''' returns a Boolean.
    ''' </summary>
    Function AddNewWalk() As IFundRaisingEventDetail
    Function MakeCaptain(ByVal RegistrantID As Long) As Boolean
End Interface
''' <summary>
''' Collection of masters, also the type of IFundRaisingEventForecast.FundRaisingFunctionInfo.
''' </summary>
Public Interface IFundRaisingEventMasters
    Inherits IBusinessObjectCollection

    Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventMaster

    Function CreateNew() As IFundRaisingEventMaster

    Function AddNew() As IFundRaisingEventMaster

    Overloads Function Add(ByVal Item As IFundRaisingEventMaster) As Integer

    Overloads Sub Remove(ByVal Item As IFundRaisingEventMaster)

    Overloads Sub Fill(ByVal FundRaisingEventMasterId As Long)

End Interface

End Namespace
