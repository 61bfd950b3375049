Imports System.Data.SqlClient
Imports CALNENIX.API.Core

Namespace AdvertisingInfo
	''' <summary>
	''' Typed collection of IAdvertisingProduct, also exposed as
	''' IAdvertisingPremiumPosition.Products. Fill selects by a Long product id.
	''' </summary>
	Public Interface IAdvertisingProducts
		Inherits IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingProduct
		Function CreateNew() As IAdvertisingProduct
		Function AddNew() As IAdvertisingProduct
		Function Add(ByVal Item As IAdvertisingProduct) As Integer
		Sub Remove(ByVal Item As IAdvertisingProduct)
		''' <summary>
		''' Fill a list of advertising products.
		''' </summary>
		''' <param name="ProductId">Long. Product id to fill by</param>
		Sub Fill(ByVal ProductId As Long)
	End Interface
End Namespace
