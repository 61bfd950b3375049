' Declares a flat view of a meeting product. It combines general product fields (organization,
' codes, pricing, availability, sales counts, and fund, campaign and appeal data) with meeting
' fields (dates, tolerances, capacity, waitlist, facility and session track). Almost every member
' is read-only; Tracks and SessionDate are the only ones that can be set. Coded fields come as an
' ICode plus its String form.
Imports CALNENIX.API.Core

Namespace MeetingInfo

    Public Interface IMeetingProductView
        Inherits CALNENIX.API.Core.IBusinessObject

        ReadOnly Property ProductId() As Long
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ''' <summary>
        ''' ParentProduct is a String here, whereas IMeetingProduct exposes ParentProductID as a
        ''' Long, so comparing the two needs a conversion.
        ''' </summary>
        ReadOnly Property ParentProduct() As String
        ReadOnly Property ProductCode() As String
        ReadOnly Property Subsystem() As String
        ReadOnly Property ShortName() As String
        ReadOnly Property LongName() As String
        ReadOnly Property MasterProductFlag() As Boolean
        ReadOnly Property ProductTypeCode() As CALNENIX.API.Core.ICode
        ReadOnly Property ProductTypeCodeString() As String
        ReadOnly Property PricingMethodCode() As CALNENIX.API.Core.ICode
        ReadOnly Property PricingMethodCodeString() As String
        ReadOnly Property PackageDiscountPercent() As Decimal
        ReadOnly Property ProductClassCode() As CALNENIX.API.Core.ICode
        ReadOnly Property ProductClassCodeString() As String
        ReadOnly Property ProductStatusCode() As CALNENIX.API.Core.ICode
        ReadOnly Property ProductStatusCodeString() As String
        ReadOnly Property ProductStatusDate() As Date
        ReadOnly Property UnitOfMeasureCode() As CALNENIX.API.Core.ICode
        ReadOnly Property UnitOfMeasureCodeString() As String
        ReadOnly Property QuantityPerUnit() As Decimal
        ReadOnly Property AvailableToOrdersFlag() As Boolean
        ReadOnly Property AvailableDate() As Date
        ReadOnly Property ExpirationDate() As Date
        ReadOnly Property RenewableFlag() As Boolean
        ReadOnly Property ReturnableFlag() As Boolean
        ReadOnly Property StandingOrderBackissFlag() As Boolean
        ReadOnly Property LastSoldDate() As Date
        ''' <summary>
        ''' CumSoldQuantity and YtdSoldQuantity are Long, while QuantityPerUnit is Decimal.
        ''' </summary>
        ReadOnly Property CumSoldQuantity() As Long
        ReadOnly Property YtdSoldQuantity() As Long
        ReadOnly Property DescriptionTextId() As Long
        ReadOnly Property Fund() As String
        ReadOnly Property Campaign() As String
        ReadOnly Property Appeal() As String
        ReadOnly Property CampaignExclusiveFlag() As Boolean
        ReadOnly Property FundExclusiveFlag() As Boolean
        ReadOnly Property AppealExclusiveFlag() As Boolean
        ReadOnly Property ProductUrl() As String
        ReadOnly Property CourseCode() As ICode
        ReadOnly Property CourseCodeString() As String
        ReadOnly Property ExamCode() As ICode
        ReadOnly Property ExamCodeString() As String
        ReadOnly Property StartDate() As Date
        ReadOnly Property EndDate() As Date
        ''' <summary>
        ''' ToleranceBefore, ToleranceAfter, Capacity, Registrations, WaitListCapacity,
        ''' WaitListRegistrations and MaxTickets are Decimal here but Integer on IMeetingProduct.
        ''' Copying a value such as 2.5 from this view into the product would need a conversion and
        ''' would lose the fraction.
        ''' </summary>
        ReadOnly Property ToleranceBefore() As Decimal
        ReadOnly Property ToleranceAfter() As Decimal
        ReadOnly Property LastRegistrationDate() As Date
        ReadOnly Property LastRefundDate() As Date
        ReadOnly Property Capacity() As Decimal
        ReadOnly Property Registrations() As Decimal
        ReadOnly Property FillDate() As Date
        ReadOnly Property WaitListCapacity() As Decimal
        ReadOnly Property WaitListRegistrations() As Decimal
        ReadOnly Property MaxTickets() As Decimal
        ReadOnly Property Coordinator() As String
        ReadOnly Property Committee() As String
        ReadOnly Property MultiDayId() As String
        ReadOnly Property RepeatedEventId() As String
        ReadOnly Property AllowSessionConflictFlag() As Boolean
        ReadOnly Property EnforceMasterBlockFlag() As Boolean
        ReadOnly Property EnforceInventoryFlag() As Boolean

        ReadOnly Property SessionTrackCode As ICode
        ReadOnly Property SessionTrackCodeString As String

        ''' <summary>
        ''' The facility pair matches FacilityMasterCustomer and FacilitySubCustomer on
        ''' IMeetingProduct but is read-only here.
        ''' </summary>
        ReadOnly Property FacilityMasterCustomer As String
        ReadOnly Property FacilitySubCustomer As Integer

        ''' <summary>
        ''' Tracks and SessionDate are the only settable members, and both are Strings; SessionDate
        ''' is not a Date like StartDate and EndDate.
        ''' </summary>
        Property Tracks As String
        Property SessionDate As String

        ''' <summary>
        ''' ValidFlag is read-only and has no counterpart on IMeetingProduct.
        ''' </summary>
        ReadOnly Property ValidFlag As Boolean

    End Interface
End Namespace
