' Declares one shipping rule for a product: a ship-via code, effective dates, a calculation code,
' surcharge and override amounts, and a domestic or foreign code. It also has validity checks,
' shipping schedule and detail lookups, and CalculateShippingAmount, which takes no arguments and
' returns a Decimal.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ConvertEx

Namespace ProductInfo

   Public Interface IProductShipping
      Inherits IBusinessObject

      Property ProductId() As Long

      Property ShipViaCode() As ICode
         Property ShipViaCodeString As String


         Property EffectiveBeginDate() As Date
      Property EffectiveEndDate() As Date

      Property ShippingCalculationCode() As ICode
         Property ShippingCalculationCodeString As String

         Property SurchargeAmount() As Decimal
      Property OverrideAmount() As Decimal

      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As Date
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As Date
      ReadOnly Property ConcurrencyId() As Long

      ReadOnly Property Product() As IProduct
      ReadOnly Property IsBeginDateValid() As Boolean
      ReadOnly Property Subsystem() As String
      ReadOnly Property IsKeyValid() As Boolean
      ReadOnly Property ShippingScheduleInfo() As OrderInfo.IOrderShippingSchedules
      ReadOnly Property ShippingSimpleDetailsInfo() As OrderInfo.IOrderShippingSimpleDetails
      ''' <summary>
      ''' DomesticOrForeign is an ICode here, while IProductShippings.Fill and CreateProductShipping
      ''' take the same idea as a Boolean.
      ''' </summary>
      Property DomesticOrForeign() As ICode
         Property DomesticOrForeignString As String


         Function CalculateShippingAmount() As Decimal
   End Interface

End Namespace
