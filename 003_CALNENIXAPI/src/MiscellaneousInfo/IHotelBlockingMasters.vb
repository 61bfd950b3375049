' Typed collection of IHotelBlockingMaster items with indexer, creation, add and remove members.
' Its Fill takes the three key fields that the block and room interfaces also carry.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface IHotelBlockingMasters
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As IHotelBlockingMaster
		Function CreateNew() As IHotelBlockingMaster
		Function AddNew() As IHotelBlockingMaster
		Overloads Function Add( ByVal Item as IHotelBlockingMaster) as Int32
		Overloads Sub Remove( ByVal Item as IHotelBlockingMaster)
		Overloads Sub Fill( ProductId as Long,  FacilityMasterCustomer as String,  FacilitySubCustomer as Int32)

	End Interface 

End Namespace 
