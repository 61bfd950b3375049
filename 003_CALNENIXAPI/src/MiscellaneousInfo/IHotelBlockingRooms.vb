' Typed collection of IHotelBlockingRoom items. Its six-argument Fill matches the room's key
' fields, but it passes the room type as a plain String rather than the ICode the room also
' exposes.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface IHotelBlockingRooms
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As IHotelBlockingRoom
		Function CreateNew() As IHotelBlockingRoom
		Function AddNew() As IHotelBlockingRoom
		Overloads Function Add( ByVal Item as IHotelBlockingRoom) as Int32
		Overloads Sub Remove( ByVal Item as IHotelBlockingRoom)
		Overloads Sub Fill( ProductId as Long,  FacilityMasterCustomer as String,  FacilitySubCustomer as Int32,  BlockId as String, RoomDate as DateTime, RoomTypeCode as String)

	End Interface 


End Namespace 
