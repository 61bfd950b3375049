' Typed collection of IHotelReservation items, with indexer, creation, add and remove members and
' a Fill keyed on HotelReservationId alone.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface IHotelReservations
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As IHotelReservation
		Function CreateNew() As IHotelReservation
		Function AddNew() As IHotelReservation
		Overloads Function Add( ByVal Item as IHotelReservation) as Int32
		Overloads Sub Remove( ByVal Item as IHotelReservation)
		Overloads Sub Fill( HotelReservationId as Long)

	End Interface 


End Namespace 
