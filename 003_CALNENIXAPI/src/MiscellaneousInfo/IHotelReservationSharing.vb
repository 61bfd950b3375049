' One person sharing a reservation, identified by ReservationId together with last and first name,
' plus read-only audit fields.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface IHotelReservationSharing
	Inherits IBusinessObject

		Property ReservationId() As Long
		Property ShareLastName() As String
		Property ShareFirstName() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long


	End Interface 


End Namespace 
