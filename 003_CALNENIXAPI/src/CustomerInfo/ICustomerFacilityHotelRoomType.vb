' A hotel room type offered by a facility, identified by the facility's master and sub customer
' plus the HotelRoomType string, with a description and comments.
Namespace CustomerInfo

Public Interface ICustomerFacilityHotelRoomType
  Inherits CALNENIX.API.Core.IBusinessObject

  Property FacilityMasterCustomer() As String
  Property FacilitySubCustomer() As Int32
  Property Description() As String
  Property Comments() As String
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Int64
  Property HotelRoomType() As String

End Interface

End Namespace
