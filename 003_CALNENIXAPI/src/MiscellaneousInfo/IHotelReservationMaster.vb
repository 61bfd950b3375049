' Reservation master record keyed by ReservationId and tied to an order number and a Decimal order
' line number. It holds status code and date, guest and room counts, house account, wheelchair and
' non-smoking flags, confirmation text and audit fields. Details and Sharings expose the child
' collections, and each of their Fill methods takes a reservation id first.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface IHotelReservationMaster
	Inherits IBusinessObject

		Property ReservationId() As Long
		Property OrderNumber() As String
		Property OrderLineNumber() As Decimal
		Property ReservationName() As String
		Property ReservationStatusCode() As ICode
		Property ReservationStatusCodeString() As String
		Property ReservationStatusDate() As DateTime
		Property NumberGuests() As Int64
		Property HouseAccountFlag() As Boolean
		Property WheelchairAccessFlag() As Boolean
		Property HotelConfirmation() As String
		Property SpecialRequests() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long
		Property RoomsRequested() As Int64
		Property NonSmokingFlag() As Boolean
		Property LastPrintDate() As DateTime
		ReadOnly Property Details() As IHotelReservationDetails
		ReadOnly Property Sharings() As IHotelReservationSharings


	End Interface 


End Namespace 
