' Declares the typed collection of IProductShipping rules with Fill, UpdateEndDates and two
' CreateProductShipping overloads.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ConvertEx


Namespace ProductInfo

   Public Interface IProductShippings
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductShipping

      Function CreateNew() As IProductShipping
      Function AddNew() As IProductShipping
      Function Add(ByVal Item As IProductShipping) As Integer
      Sub Remove(ByVal Item As IProductShipping)
      Sub Fill(ByVal ProductId As Long, ByVal ShipViaCode As String, ByVal EffectiveBeginDate As Date,
                ByVal DomesticOrForeign As Boolean)
      Sub UpdateEndDates()
      Function CreateProductShipping(ByVal ShipViaCode As String, ByVal BeginDate As Date,
                                     ByVal IsDomestic As Boolean) As IProductShipping

      ''' <summary>
      ''' This overload takes only a ship-via code; the other also takes a begin date and a domestic
      ''' flag. A call with one String argument therefore binds here.
      ''' </summary>
      Function CreateProductShipping(ByVal ShipViaCode As String) As IProductShipping
   End Interface

End Namespace
