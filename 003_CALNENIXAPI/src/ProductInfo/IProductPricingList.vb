' Declares a typed collection of IProductPricing rows with the usual create, add, remove and Fill
' members, plus price lookups. The five GetPrice overloads narrow a search by rate structure, rate
' code, currency and date, and each takes an optional web-default flag. GetMemberPrice,
' CreateNewPrice and GetBeginDate cover member prices, new dated prices and begin dates.
Imports CALNENIX.API.Core

Namespace ProductInfo

    Public Interface IProductPricingList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductPricing

        Function CreateNew() As IProductPricing
        Function AddNew() As IProductPricing
        Function Add(ByVal Item As IProductPricing) As Integer
        Sub Remove(ByVal Item As IProductPricing)

        Sub Fill(ByVal ProductId As Long, ByVal RateStructure As String, ByVal RateCode As String,
                 ByVal CurrencyCode As String, ByVal PriceBeginDate As Date)

        ReadOnly Property DefaultRateStructure() As String
        ReadOnly Property DefaultRateCode() As String
        ReadOnly Property DefaultCurrency() As String


        ''' <summary>
        ''' Overload resolution picks by argument types. GetPrice(True) binds here, and GetPrice(d)
        ''' with a Date binds to the Date-first overload. GetPrice("X", d) binds to the
        ''' String-and-Date one, and GetPrice("X", "Y", d) binds to the one that also takes a rate
        ''' code.
        ''' </summary>
        Overloads Function GetPrice(Optional ByVal IsWebDefault As Boolean = False) As IProductPricing
        Overloads Function GetPrice(ByVal RateStructure As String, ByVal PriceDate As Date,
                                    Optional CurrencyCode As String = Nothing, Optional ByVal IsWebDefault As Boolean = False) As IProductPricing
        ''' <summary>
        ''' Callers using named arguments must write IsWeDefault:= for this overload, since the
        ''' other overloads name the flag IsWebDefault.
        ''' </summary>
        Overloads Function GetPrice(ByVal RateStructure As String, ByVal RateCode As String,
                                    ByVal PriceDate As Date, Optional ByVal Currency As String = Nothing, Optional ByVal IsWeDefault As Boolean = False) As IProductPricing
        Overloads Function GetPrice(ByVal PriceDate As Date, Optional ByVal Currency As String = Nothing,
                                    Optional ByVal IsWebDefault As Boolean = False) As IProductPricing

        ''' <summary>
        ''' ArrayList is untyped, so the compiler does not check what the rate structure elements
        ''' are.
        ''' </summary>
        Overloads Function GetPrice(ByVal RateStructures As System.Collections.ArrayList,
                                    ByVal PriceDate As Date, Optional ByVal Currency As String = Nothing, Optional IsWebDefault As Boolean = False) As IProductPricing

        Function CreateNewPrice(ByVal PriceBeginDate As Date) As IProductPricing
        Function CreateNewPrice(ByVal PriceCurrency As String, ByVal PriceBeginDate As Date) As IProductPricing
        Function CreateNewPrice() As IProductPricing

        Sub SetPropertiesToReadOnly()

        Function GetMemberPrice(Optional ByVal IsForWeb As Boolean = False) As IProductPricing
        Function GetMemberPrice(ByVal Currency As String, Optional ByVal IsForWeb As Boolean = False) As IProductPricing

        Sub SetRateCardYearCodes()

        Function GetBeginDate(ByVal RateStructure As String, ByVal RateCode As String, ByVal CurrencyCode As String,
                            ByVal ProductAvailableDate As Date, ByVal Guid As String) As Date

    End Interface

End Namespace
