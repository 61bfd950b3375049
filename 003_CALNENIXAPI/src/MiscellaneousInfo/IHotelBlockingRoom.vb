' One room row within a hotel block, keyed by the block's four keys plus room date and room type.
' It carries rate, blocked and reserved counts, nights, currency and audit fields. It links up to
' its block through HotelBlock and out to ReservationDetails and ProductInfo. Room type and
' currency each come as an ICode plus a string.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface IHotelBlockingRoom
	Inherits IBusinessObject

		Property ProductId() As Long
		Property FacilityMasterCustomer() As String
		Property FacilitySubCustomer() As Int32
		Property BlockId() As String
		Property RoomDate() As DateTime
		Property RoomTypeCode() As ICode
		Property RoomTypeCodeString() As String
		Property RoomRate() As Decimal
		Property RoomsBlocked() As Int64
		Property RoomsReserved() As Int64
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long
		ReadOnly Property ReservationDetails() As IHotelReservationDetails
		ReadOnly Property NumberRemaining() As Int32
		Property Nights() As Int32
		Property CurrencyCode() As ICode
		Property CurrencyCodeString() As String
		ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct 
		ReadOnly Property HotelBlock() As IHotelBlockingBlock


	End Interface 


End Namespace 
