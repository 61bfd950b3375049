' Typed collection of ICustomerFacilityHotelRoomType items, which ICustomerFacility.HotelRoomTypes
' returns. Fill takes the facility key and a HotelRoomType, the three values each room type
' exposes.
Namespace CustomerInfo

Public Interface ICustomerFacilityHotelRoomTypes
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerFacilityHotelRoomType
  Function CreateNew() As ICustomerFacilityHotelRoomType
  Function AddNew() As ICustomerFacilityHotelRoomType
  Function Add(ByVal Item As ICustomerFacilityHotelRoomType) As Int32
  Sub Remove(ByVal Item As ICustomerFacilityHotelRoomType)
  Sub Fill( _
    ByVal FacilityMasterCustomer As String, _
    ByVal FacilitySubCustomer As Int32, _
    ByVal HotelRoomType As String)

End Interface

End Namespace
