' Typed collection of IHotelReservationSharing items. Its Fill takes the reservation id and both
' name parts, which are the same three fields the sharing record carries.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface IHotelReservationSharings
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As IHotelReservationSharing
		Function CreateNew() As IHotelReservationSharing
		Function AddNew() As IHotelReservationSharing
		Overloads Function Add( ByVal Item as IHotelReservationSharing) as Int32
		Overloads Sub Remove( ByVal Item as IHotelReservationSharing)
		Overloads Sub Fill( ReservationId as Long,  ShareLastName as String,  ShareFirstName as String)

	End Interface 


End Namespace 
