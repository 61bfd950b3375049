' Typed collection of IHotelReservationMaster items. Besides indexer, creation, add and remove
' members, it has a Fill that takes only the ReservationId key.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface IHotelReservationMasters
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As IHotelReservationMaster
		Function CreateNew() As IHotelReservationMaster
		Function AddNew() As IHotelReservationMaster
		Overloads Function Add( ByVal Item as IHotelReservationMaster) as Int32
		Overloads Sub Remove( ByVal Item as IHotelReservationMaster)
		Overloads Sub Fill( ReservationId as Long)

	End Interface 


End Namespace 
