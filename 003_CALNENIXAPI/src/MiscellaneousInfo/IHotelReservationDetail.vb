' One reservation detail row, linking a reservation id to a block room by product, facility
' customer pair, block id, room date and room type. Here RoomTypeCode is a plain String.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface IHotelReservationDetail
	Inherits IBusinessObject

		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long
		Property ReservationId() As Long
		Property ProductId() As Long
		Property FacilityMasterCustomer() As String
		Property FacilitySubCustomer() As Int32
		Property BlockId() As String
		Property RoomDate() As DateTime
		Property RoomTypeCode() As String


	End Interface 


End Namespace 
