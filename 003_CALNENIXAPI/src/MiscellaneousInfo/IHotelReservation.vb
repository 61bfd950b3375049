' Hotel reservation request keyed by HotelReservationId. It ties a facility customer pair and a
' requesting customer pair to room type, arrival, departure and request dates, requested room
' count, group number and payment card fields. Its detail rows come through the read-only Details
' collection.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface IHotelReservation
	Inherits IBusinessObject

		Property HotelReservationId() As Long
		Property FacilityMasterCustomer() As String
		Property FacilitySubCustomer() As Int32
		Property RoomTypeCode() As ICode
		Property RoomTypeCodeString() As String
		Property ArrivalDate() As DateTime
		Property DepartureDate() As DateTime
		Property RequestDate() As DateTime
		Property GroupNumber() As String
		Property MasterCustomerId() As String
		Property SubCustomerId() As Int32
		Property RequestedRooms() As Int32
		Property CCName() As String
		Property CCReference() As String
		Property CCExpirationDate() As DateTime
		Property Comments() As String
		Property NotificationDate() As DateTime
		''' <summary>
		''' Notification code follows the same ICode-plus-string pattern as RoomTypeCode, with
		''' NotificationDate alongside it.
		''' </summary>
		Property NotificationCode() As ICode
		Property NotificationCodeString() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long
		ReadOnly Property Details() As IHotelReservationDetails


	End Interface 


End Namespace 
