' Typed collection of IHotelReservationDetail items. Its seven-argument Fill matches the detail's
' key fields in order: reservation id, product id, facility customer pair, block id, room date and
' room type code.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface IHotelReservationDetails
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As IHotelReservationDetail
		Function CreateNew() As IHotelReservationDetail
		Function AddNew() As IHotelReservationDetail
		Overloads Function Add( ByVal Item as IHotelReservationDetail) as Int32
		Overloads Sub Remove( ByVal Item as IHotelReservationDetail)
		Overloads Sub Fill( ReservationId as Long,  ProductId as Long,  FacilityMasterCustomer as String,  FacilitySubCustomer as Int32,  BlockId as String, RoomDate as DateTime, RoomTypeCode as String)

	End Interface 

End Namespace 
