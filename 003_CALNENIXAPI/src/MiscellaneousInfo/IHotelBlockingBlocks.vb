' Typed collection of IHotelBlockingBlock items on top of IBusinessObjectCollection. Its Fill
' takes the same four key fields the block exposes: product id, facility master and sub customer,
' and block id.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface IHotelBlockingBlocks
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As IHotelBlockingBlock
		Function CreateNew() As IHotelBlockingBlock
		Function AddNew() As IHotelBlockingBlock
		Overloads Function Add( ByVal Item as IHotelBlockingBlock) as Int32
		Overloads Sub Remove( ByVal Item as IHotelBlockingBlock)
		Overloads Sub Fill( ProductId as Long,  FacilityMasterCustomer as String,  FacilitySubCustomer as Int32,  BlockId as String)

	End Interface 

End Namespace 
