' Declares the contracts for a fund-raising event detail: an editable business object, a read-only
' view of the same record, and a collection type for each of them. The editable contract reaches
' outward through read-only properties to committees, budgets, registrants, forecasts, tasks,
' products, invitations and the parent IFundRaisingEventMaster, so callers navigate from one
' detail to its dependent lists. Both collection interfaces share one shape: a typed Item indexer,
' CreateNew, AddNew, typed Add and Remove, and a Fill that takes a single Long id.
Imports CALNENIX.API.Core
Imports System.Data
Imports CALNENIX.Shared

Namespace FundRaisingInfo
''' <summary>
''' Editable event detail, keyed by FundRaisingEventDetailId and tied to its parent by
''' FundRaisingEventMasterId, the same key that IFundRaisingEventMaster exposes.
''' </summary>
Public Interface IFundRaisingEventDetail
    Inherits IBusinessObject

    Property FundRaisingEventDetailId() As Long
    Property FundRaisingEventMasterId() As Long
    Property EventName() As String
    ''' <summary>
    ''' Code-valued fields come in pairs, an ICode member and a String member with the same stem
    ''' plus "String" (EventType, EventStatus, EventSeason, Appeal, Country, FiscalYear,
    ''' EventTypeSubcode), so a change to one member of a pair needs the other considered too.
    ''' </summary>
    Property EventTypeCode() As ICode
    Property EventTypeCodeString() As String
    Property EventStatusCode() As ICode
    Property EventStatusCodeString() As String
    Property EventStatusDate() As DateTime
    Property SortOrder() As Integer
    Property EventDescription() As String
    Property AlternateDescription() As String
    ''' <summary>
    ''' A location is a two-part customer key, a String master id plus an Integer sub id; the chair
    ''' uses the same pairing, and LocationCustomer is typed as ICustomer.
    ''' </summary>
    Property LocationMasterCustomerId() As String
    Property LocationSubCustomerId() As Integer
    Property StartDate() As DateTime
    Property EndDate() As DateTime
    Property EventSeasonCode() As ICode
    Property EventSeasonCodeString() As String
    Property ProjectNumber() As String
    Property RegistrantCapacity() As Integer
    Property AppealCode() As ICode
    Property AppealCodeString() As String
    Property RequiresRegistrationFlag() As Boolean
    Property RegistrationCutoffDate() As DateTime
    Property CheckInDate() As DateTime
    Property City() As String
    Property Venue() As String
    Property State() As String
    Property Distance() As Decimal
    Property Comments() As String
    ''' <summary>
    ''' Audit fields and ConcurrencyId are ReadOnly, so callers cannot set them through this
    ''' contract; every business object interface in this namespace carries the same five members.
    ''' </summary>
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' Dependent collections are ReadOnly properties: a caller cannot replace a collection, only
    ''' work through the members its own type offers.
    ''' </summary>
    ReadOnly Property EventCommittees() As IFundRaisingEventCommittees
    ReadOnly Property EventBudgets() As IFundRaisingEventBudgets
    ReadOnly Property AuctionItemDefaults() As IFundRaisingAuctionItemDefaults
    ReadOnly Property DefaultAuctionItemDefault() As IFundRaisingDefaultAuctionItemDefaultView
    ReadOnly Property ProductMaps() As IFundRaisingEventProductMaps
    ReadOnly Property LocationCustomer() As CALNENIX.API.CustomerInfo.ICustomer
    Property GtdBidPercent() As Decimal
    Property MinBidPercent() As Decimal
    Property BidLines() As Integer
    Property TaxCategory1Code() As String
    Property TaxCategory2Code() As String
    ReadOnly Property EventRelatedCustomers() As IFundRaisingEventRelatedCustomers
    ''' <summary>
    ''' StartTime and CheckInTime are Strings that sit beside the DateTime members StartDate and
    ''' CheckInDate rather than inside them.
    ''' </summary>
    Property StartTime() As String
    Property CheckInTime() As String
    Property AuctionTypes() As String
    Property TBDFlag() As Boolean
    Property VolunteersEventFlag() As Boolean
    Property CountryCode() As ICode
    Property CountryCodeString() As String
    ReadOnly Property RelatedCustomerView() As IFundRaisingEventRelatedCustomerViewList
    Property PostalCode() As String
    Property ActiveFlag() As Boolean
    ''' <summary>
    ''' Both tax category lists are ICodeList, while the chosen values, TaxCategory1Code and
    ''' TaxCategory2Code, are plain Strings.
    ''' </summary>
    ReadOnly Property Tax1CategoryCodeList() As ICodeList
    ReadOnly Property Tax2CategoryCodeList() As ICodeList
    ReadOnly Property CityInfo() As CALNENIX.API.ApplicationInfo.IApplicationPostalCodes
    Property FiscalYearCode() As ICode
    Property FiscalYearCodeString() As String
    ReadOnly Property NumofRegistrants() As Long
    ''' <summary>
    ''' EventRegistrants and EventTeamCaptains share the IFundRaisingEventRegistrants type, so the
    ''' type alone does not tell the two apart.
    ''' </summary>
    ReadOnly Property EventRegistrants() As IFundRaisingEventRegistrants
    ReadOnly Property EventProgressReports() As IFundRaisingEventProgressReports
    ReadOnly Property EventCodeCodeList() As ICodeList
    ReadOnly Property EventMaster() As IFundRaisingEventMaster
    ReadOnly Property FundEventTeamLinks() As IFundRaisingEventTeamLinks
    ReadOnly Property EventForecasts() As IFundRaisingEventForecasts
    ReadOnly Property EventTeamCaptains() As IFundRaisingEventRegistrants
    ReadOnly Property Tasks As IFundRaisingEventTasks
    ReadOnly Property Procurements As IFundRaisingProcurements
    ReadOnly Property DistancMeasure As String
    ReadOnly Property AssoicatedMapCategoryCodeList() As ICodeList
    ''' <summary>
    ''' EventForecasts and EventCompanyForecasts share IFundRaisingEventForecasts;
    ''' FundRaisingEventCompanyForecastList is a separate view list type.
    ''' </summary>
    ReadOnly Property EventCompanyForecasts() As IFundRaisingEventForecasts
    ReadOnly Property FundRaisingEventCompanyForecastList() As IFundRaisingEventCompanyForecastViewList
    ReadOnly Property IndividualForecastId() As Long
    ReadOnly Property FundEventPrizeDetails() As IFundRaisingEventPrizes
    ReadOnly Property EventInviteListDetail() As IFundRaisingEventInviteListDetails
    ''' <summary>
    ''' InvitedWalkers, RSVPWalkers and Attendees all return IFundRaisingEventInvitations, whose
    ''' items carry InvitationFlag, RsvpFlag and AttendedFlag with their dates.
    ''' </summary>
    ReadOnly Property InvitedWalkers() As IFundRaisingEventInvitations
    ReadOnly Property RSVPWalkers() As IFundRaisingEventInvitations
    ReadOnly Property Attendees() As IFundRaisingEventInvitations
    ReadOnly Property PreviousWalkId() As Long
    Property LocationName As String
    ''' <summary>
    ''' All four product properties return the same IFundRaisingEventProducts type.
    ''' </summary>
    ReadOnly Property EventProducts() As IFundRaisingEventProducts
    ReadOnly Property TextboxTypeEventProducts() As IFundRaisingEventProducts
    ReadOnly Property CheckboxTypeEventProducts() As IFundRaisingEventProducts
    ReadOnly Property OtherEventProducts() As IFundRaisingEventProducts
    Property RequiredEventFlag() As Boolean
    Property ChairMasterCustomerId() As String
    Property ChairSubCustomerId() As Integer
    Property EventTypeSubcode() As ICode
    Property EventTypeSubcodeString() As String
    Property TaxableFlag() As Boolean
    Property SpecialTaxableFlag() As Boolean
    ''' <summary>
    ''' Previous master and detail ids are settable Longs, separate from the ReadOnly
    ''' PreviousWalkId.
    ''' </summary>
    Property PreviousFundRaisingEventMasterId() As Long
    Property PreviousFundRaisingEventDetailId() As Long
    ''' <summary>
    ''' CapacityTotal and CapacityOther are Long here but Decimal on IFundRaisingEventDetailView,
    ''' and RegistrantCapacity is Integer here but Long there, so copying between the two needs a
    ''' conversion.
    ''' </summary>
    Property CapacityTotal() As Long
    Property CapacityOther() As Long
    Property NationalFlag() As Boolean
    ''' <summary>
    ''' An untyped ArrayList: the contract does not fix its element type, and any object can be
    ''' stored in it.
    ''' </summary>
    Property NullifyCommitteeIdInTask() As ArrayList
    ''' <summary>
    ''' MakeDefaultForWalk takes its variant as a String argument named Type.
    ''' </summary>
    Sub MakeDefaultForWalk(ByVal Type As String)
    Sub UpdateEventMasterForWalk()
    ''' <summary>
    ''' AuctionTypes is kept as one String, while this method returns the auction types as a
    ''' DataSet.
    ''' </summary>
    Function GetAuctionTypesDataSet() As DataSet
    ''' <summary>
    ''' DeleteSubEvent and AssignTeamToEvent both report their outcome as a Boolean;
    ''' AssignTeamToEvent receives several team ids in one String.
    ''' </summary>
    Function DeleteSubEvent(ByVal SubEventID As Long) As Boolean
    Function AssignTeamToEvent(ByVal TeamIDs As String) As Boolean
    Sub AddDefaultMaps()

End Interface

''' <summary>
''' Read-only projection of an event detail: every member is ReadOnly and it declares no methods, so
''' it offers no path to write changes back.
''' </summary>
Public Interface IFundRaisingEventDetailView
    Inherits IBusinessObject

    ReadOnly Property FundRaisingEventMasterId() As Long
    ReadOnly Property FundRaisingEventDetailId() As Long
    ReadOnly Property EventTypeCode() As ICode
    ReadOnly Property EventTypeCodeString() As String
    ReadOnly Property EventTypeSubcode() As ICode
    ReadOnly Property EventTypeSubcodeString() As String
    ReadOnly Property EventName() As String
    ReadOnly Property EventStatusCode() As ICode
    ReadOnly Property EventStatusCodeString() As String
    ReadOnly Property EventStatusDate() As DateTime
    ReadOnly Property EventDescription() As String
    ReadOnly Property AlternateDescription() As String
    ReadOnly Property LocationMasterCustomerId() As String
    ReadOnly Property LocationSubCustomerId() As Integer
    ReadOnly Property LocationName() As String
    ''' <summary>
    ''' TbdStartDateFlag corresponds in name to TBDFlag on the editable contract.
    ''' </summary>
    ReadOnly Property TbdStartDateFlag() As Boolean
    ReadOnly Property StartDate() As DateTime
    ReadOnly Property EndDate() As DateTime
    ReadOnly Property EventSeasonCode() As ICode
    ReadOnly Property EventSeasonCodeString() As String
    ReadOnly Property ProjectNumber() As String
    ReadOnly Property RegistrantCapacity() As Long
    ReadOnly Property AppealCode() As ICode
    ReadOnly Property AppealCodeString() As String
    ReadOnly Property RequiresRegistrationFlag() As Boolean
    ReadOnly Property RegistrationCutoffDate() As DateTime
    ReadOnly Property CheckInDate() As DateTime
    ReadOnly Property Venue() As String
    ReadOnly Property City() As String
    ReadOnly Property State() As String
    ''' <summary>
    ''' CountryCode is a plain String here, whereas the editable detail exposes an ICode plus
    ''' CountryCodeString.
    ''' </summary>
    ReadOnly Property CountryCode() As String
    ReadOnly Property Distance() As Decimal
    ReadOnly Property FiscalYearCode() As ICode
    ReadOnly Property FiscalYearCodeString() As String
    ReadOnly Property RequiredEventFlag() As Boolean
    ReadOnly Property Comments() As String
    ReadOnly Property SortOrder() As Integer
    ReadOnly Property VolunteersEventFlag() As Boolean
    ReadOnly Property AuctionTypes() As String
    ReadOnly Property TaxableFlag() As Boolean
    ReadOnly Property SpecialTaxableFlag() As Boolean
    ReadOnly Property ChairMasterCustomerId As String
    ReadOnly Property ChairSubCustomerId As Integer
    ReadOnly Property PreviousFundRaisingEventMasterId() As Long
    ReadOnly Property PreviousFundRaisingEventDetailId() As Long
    ''' <summary>
    ''' Decimal here, Long on the editable detail.
    ''' </summary>
    ReadOnly Property CapacityTotal() As Decimal
    ReadOnly Property CapacityOther() As Decimal
    ReadOnly Property ActiveFlag() As Boolean
    ReadOnly Property NationalFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property FundRaisingEventCompanyForecasts() As IFundRaisingEventCompanyForecastViewList
    ReadOnly Property FundEventTeamLinks() As IFundRaisingEventTeamLinks
    ''' <summary>
    ''' EventWalkers uses the same IFundRaisingEventRegistrants type as the editable detail's
    ''' registrant lists.
    ''' </summary>
    ReadOnly Property EventWalkers() As IFundRaisingEventRegistrants

End Interface
''' <summary>
''' Collection of detail views; it has the same member set as IFundRaisingEventDetails, only typed
''' to the view.
''' </summary>
Public Interface IFundRaisingEventDetailViewList
    Inherits IBusinessObjectCollection

    ''' <summary>
    ''' Overloads gives a typed Item indexer next to the one inherited from
    ''' IBusinessObjectCollection.
    ''' </summary>
    Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventDetailView

    Function CreateNew() As IFundRaisingEventDetailView

    Function AddNew() As IFundRaisingEventDetailView

    Overloads Function Add(ByVal Item As IFundRaisingEventDetailView) As Integer

    Overloads Sub Remove(ByVal Item As IFundRaisingEventDetailView)

    ''' <summary>
    ''' Fill takes a FundRaisingEventDetailId here and in IFundRaisingEventDetails alike.
    ''' </summary>
    Overloads Sub Fill(ByVal FundRaisingEventDetailId As Long)

End Interface
''' <summary>
''' Collection of editable details; IFundRaisingEventMaster.Details returns this type.
''' </summary>
Public Interface IFundRaisingEventDetails
    Inherits IBusinessObjectCollection

    Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventDetail

    Function CreateNew() As IFundRaisingEventDetail

    Function AddNew() As IFundRaisingEventDetail

    Overloads Function Add(ByVal Item As IFundRaisingEventDetail) As Integer

    Overloads Sub Remove(ByVal Item As IFundRaisingEventDetail)

    Overloads Sub Fill(ByVal FundRaisingEventDetailId As Long)

End Interface

End Namespace
