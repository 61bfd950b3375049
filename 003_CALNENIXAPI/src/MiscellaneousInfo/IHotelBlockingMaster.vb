' Master hotel-blocking record for one facility, keyed by product id and the facility master/sub
' customer pair. It holds contact details, a complimentary-room count, cancellation date and fee,
' comments and read-only audit fields. Blocks leads to IHotelBlockingBlocks, whose Fill takes
' these same three keys plus a block id.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface IHotelBlockingMaster
	Inherits IBusinessObject

		Property ProductId() As Long
		Property FacilityMasterCustomer() As String
		Property FacilitySubCustomer() As Int32
		Property ContactName() As String
		Property ContactEmail() As String
		Property ContactFax() As String
		Property ContactPhone() As String
		Property CompRoomsPer() As Long
		Property CancellationDate() As DateTime
		Property CancellationFee() As Decimal
		Property Comments() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long
		ReadOnly Property Blocks() As IHotelBlockingBlocks
		ReadOnly Property FacilityInfo() As CALNENIX.API.CustomerInfo.ICustomerFacility 
		ReadOnly Property CompensatoryEarned() As Decimal 
		ReadOnly Property FacilityLabelName() As String 

	End Interface 

End Namespace 
