' A facility identified by FacilityMasterCustomer and FacilitySubCustomer, with a type code, a
' contact customer, conference and hotel room counts, and effective dates. Read-only properties
' reach related collections in the facility, meeting, exhibition and hotel-blocking namespaces, as
' well as hotel room types, address details, search rows and room schedule masters. The facility
' and contact customer records are also exposed as read-only ICustomer values.
Namespace CustomerInfo

Public Interface ICustomerFacility
  Inherits CALNENIX.API.Core.IBusinessObject

  Property FacilityMasterCustomer() As String
  Property FacilitySubCustomer() As Int32
  Property FacilityTypeCode() As Core.ICode
  Property FacilityTypeCodeString() As String
  Property ContactMasterCustomer() As String
  Property ContactSubCustomer() As Int32
  Property ConferenceRooms() As Int32
  Property HotelRooms() As Int32
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Int64
  ReadOnly Property FacilityProductFacilities() As FacilityInfo.IFacilityProductFacilities
  ReadOnly Property MeetingFacilityRooms() As MeetingInfo.IMeetingFacilityRooms
  ReadOnly Property ExhibitionProductLocations() As ExhibitionInfo.IExhibitionProductLocations
  Property InternalSchedulingFlag() As Boolean
  ReadOnly Property HotelRoomTypes() As ICustomerFacilityHotelRoomTypes
  ReadOnly Property HotelBlockingMasters() As MiscellaneousInfo.IHotelBlockingMasters
  ReadOnly Property ContactInfo() As ICustomer
  ReadOnly Property FacilityInfo() As ICustomer
  ''' <summary>
  ''' The effective dates can be set, but ActiveFlag is read-only, so the active state cannot be
  ''' assigned directly through this interface.
  ''' </summary>
  Property EffectiveBeginDate() As Date
  Property EffectiveEndDate() As Date
  ReadOnly Property ActiveFlag() As Boolean
  ReadOnly Property FacilityAddressDetail() As ICustomerAddressDetails
  ReadOnly Property CustomerFacilitySearchView() As ICustomerFacilitySearchViewList
  ReadOnly Property MeetingRoomScheduleMasters() As MeetingInfo.IMeetingRoomScheduleMasters
  ''' <summary>
  ''' The three schedule dates and ScheduleRoomsList are plain settable state next to the schedule
  ''' masters. This interface sets no rule that links them.
  ''' </summary>
  Property ScheduleStartDateFilter() As Date
  Property ScheduleDataFetchedFromDate() As Date
  Property ScheduleDataFetchedTillDate() As Date
  Property RentalFacilityFlag() As Boolean
  Property ScheduleRoomsList() As List(Of String)

End Interface

End Namespace
