' Declares the meeting side of a product: dates, tolerances, capacity and waitlist counts,
' facility and location links, room schedules, requirements, session tracks and many display and
' registration flags. It ties together most other interfaces in this namespace by exposing
' collections of locations, schedule masters and details, requirement actuals and inventories,
' facility rooms, and parent and session tracks, along with the related IProduct. Room schedules
' are changed through CreateRoomSchedule, RemoveRoomSchedule and RemoveNewSchedule, which take the
' facility customer pair, room id, configuration code and date range. Coded fields come in pairs
' of an ICode property and a matching String property.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo

Namespace MeetingInfo

    Public Interface IMeetingProduct
        Inherits Core.IBusinessObject

        Property ProductId() As Long
        Property StartDate() As Date
        Property EndDate() As Date
        Property ToleranceBefore() As Integer
        Property ToleranceAfter() As Integer
        Property LastRegistrationDate() As Date
        Property LastRefundDate() As Date
        Property Capacity() As Integer
        Property Registrations() As Integer
        Property FillDate() As Date
        Property WaitListCapacity() As Integer
        Property WaitListRegistrations() As Integer
        Property MaxTickets() As Integer
        ''' <summary>
        ''' Coordinator, Committee and MultiDayId are read-only here, while RepeatedEventId is
        ''' settable, so callers cannot assign the first three through this interface.
        ''' </summary>
        ReadOnly Property Coordinator() As String
        ReadOnly Property Committee() As String
        ReadOnly Property MultiDayId() As String
        Property RepeatedEventId() As String
        Property AllowSessionConflictFlag() As Boolean
        Property EnforceMasterBlockFlag() As Boolean
        Property EnforceInventoryFlag() As Boolean
        ''' <summary>
        ''' The facility is identified by a master customer String plus an Integer sub-customer, and
        ''' the same pair is passed to CreateRoomSchedule and RemoveRoomSchedule.
        ''' </summary>
        Property FacilityMasterCustomer As String
        Property FacilitySubCustomer As Integer
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property RequirementActuals As IMeetingRequirementActuals
        ReadOnly Property RequirementInventories() As IMeetingRequirementInventories
        ReadOnly Property RoomScheduleMasters() As IMeetingRoomScheduleMasters
        ReadOnly Property RoomScheduleDetails() As IMeetingRoomScheduleDetails

        Property SessionTrackCode As ICode
        Property SessionTrackCodeString As String

        Property IncludeInProgramFlag() As Boolean
        Property MeetingLength() As Integer
        Property MultiDayFlag() As Boolean
        ReadOnly Property ProductLocations() As IMeetingProductLocations
        ReadOnly Property ProductInfo() As IProduct

        ''' <summary>
        ''' AvailableRegistrations and AvailableWaitlistRegistrations have no setters, unlike
        ''' Capacity, Registrations, WaitListCapacity and WaitListRegistrations, so callers can read
        ''' them but never assign them.
        ''' </summary>
        ReadOnly Property AvailableRegistrations As Integer
        ReadOnly Property AvailableWaitlistRegistrations As Integer

        ReadOnly Property FacilityLabelName As String

        Property FacilityLocation As String
        Property FacilityRoom As String
        Property FacilityRoomConfiguration As String

        ''' <summary>
        ''' MeetingProductLocations is settable, while ProductLocations, AllProductLocations and
        ''' ParentProductLocations, which share the same collection type, are read-only.
        ''' </summary>
        Property MeetingProductLocations As IMeetingProductLocations

        ReadOnly Property FacilityLastName As String

        ReadOnly Property AllProductLocations As IMeetingProductLocations
        ''' <summary>
        ''' NewMultiDayScheduleMasters is a settable schedule-master collection that is kept apart
        ''' from the read-only RoomScheduleMasters.
        ''' </summary>
        Property NewMultiDayScheduleMasters As IMeetingRoomScheduleMasters
        Property ParentProductID As Long

        ReadOnly Property ParentProductLocations As IMeetingProductLocations
        ReadOnly Property PrimaryLocation As IMeetingProductLocation
        Property Sessions As IProducts
        Property MinRequiredRegistrations As Integer
        Property AllowCapacityOverride As Boolean
        Property EnableHotelReservationFlag As Boolean
        Property HotelReservationEventID As String
        Property RegistrantTypeSource As String
        Property DefaultRegistrantTypeSource As String
        ReadOnly Property MeetingParentProductTracks As IMeetingParentProductTracks
        ReadOnly Property MeetingSessionProductTracks As IMeetingSessionProductTracks

        Property AttendanceDefaultFlag() As Boolean
        ''' <summary>
        ''' AttendanceDefaultFlagChanged is a separate settable Boolean next to
        ''' AttendanceDefaultFlag, so setting one does not assign the other through this interface.
        ''' </summary>
        Property AttendanceDefaultFlagChanged() As Boolean

        ReadOnly Property RoomDataSource As ICodeList
        ReadOnly Property ConfigDataSource As ICodeList
        ''' <summary>
        ''' EnablePrimaryRoomAndConfigration is read-only, as are the RoomDataSource and
        ''' ConfigDataSource code lists next to it.
        ''' </summary>
        ReadOnly Property EnablePrimaryRoomAndConfigration As Boolean
        Property TimeZoneCode As ICode
        Property TimeZoneCodeString As String
        Property Location As String
        Property LimitedSeatsThreshold As Integer
        Property DisplayEmergencyContact As Boolean
        Property DisplaySpecialNeedsControl As Boolean
        Property CreateSessionDetailPage As Boolean
        Property EventFormatCode As ICode
        Property EventFormatCodeString As String
        Property DailyFlag As Boolean
        Property AvailableForDailyRatesFlag As Boolean
        Property TwitterHashtag As String
        Property WebDisplayRegistrantContactInfoFlag As Boolean
        ''' <summary>
        ''' GetRegistrantsForACS is declared as a settable String property, not a method;
        ''' ProcessRecordsForACS is the method and returns a Boolean.
        ''' </summary>
        Property GetRegistrantsForACS As String
        Property RepeatingFlag As Boolean
        Property MaxRegistrantRegistrations As Integer
        Property RepeatingRootProductId As Long
        ''' <summary>
        ''' ScheduleDataFetchedFromDate and ScheduleDataFetchedTillDate are a settable pair of Date
        ''' properties.
        ''' </summary>
        Property ScheduleDataFetchedFromDate As Date
        Property ScheduleDataFetchedTillDate As Date
        ReadOnly Property MeetingFacilityRooms As IMeetingFacilityRooms
        Property AllowRegistrationOfOthersFlag As Boolean
        Property InviteOnlyFlag As Boolean
        ReadOnly Property FacilityKey As String

        Function AddLocation() As IMeetingProductLocation
        ''' <summary>
        ''' RemoveLocation takes an Integer HashCode, the same type as the HashCode property on
        ''' IMeetingProductLocation, and returns a String rather than a Boolean.
        ''' </summary>
        Function RemoveLocation(ByVal HashCode As Integer) As String

        ''' <summary>
        ''' CreateRoomSchedule returns a String, while RemoveNewSchedule and RemoveRoomSchedule
        ''' return Boolean, so callers must check the two results differently.
        ''' </summary>
        Function CreateRoomSchedule(ByVal FacilityMasterCustomer As String, ByVal FacilitySubCustomer As Integer, ByVal FacilityRoomId As String, ByVal ConfigurationCode As String, ByVal StartDate As Date, ByVal EndDate As Date) As String

        Function RemoveNewSchedule() As Boolean
        ''' <summary>
        ''' The parameter order differs from CreateRoomSchedule: here ConfigCode comes before
        ''' FacilityRoomId, so positional calls must swap them. The optional InvSession defaults to
        ''' False when omitted, as it does on IMeetingProductLocation.CreateSchedule.
        ''' </summary>
        Function RemoveRoomSchedule(ByVal FacilityMastCust As String, ByVal FaciltiySubCust As Integer, ByVal ConfigCode As String, ByVal FacilityRoomId As String, ByVal StartDate As Date, ByVal EndDate As Date, Optional ByVal InvSession As Boolean = False) As Boolean

        Sub UpdatePrimaryFacility()
        Function ProcessRecordsForACS() As Boolean
    End Interface

End Namespace
