' Defines one hotel block record, keyed by product id, the facility master/sub customer pair and a
' block id. The block type comes both as an ICode and as a string, and the room rows come through
' the read-only Rooms collection.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface IHotelBlockingBlock
	Inherits IBusinessObject

		Property ProductId() As Long
		Property FacilityMasterCustomer() As String
		Property FacilitySubCustomer() As Int32
		Property BlockId() As String
		Property BlockTypeCode() As ICode
		Property BlockTypeCodeString() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long
		Property AvailableToWebFlag() As Boolean
		Property BlockExpirationDate() As DateTime
		ReadOnly Property Rooms() As IHotelBlockingRooms


	End Interface 


End Namespace 
