' Declares a typed collection of currency records and the currency record itself. A currency links
' to its countries, exchange rates and organizations. It can look up a current exchange rate
' against a reference currency, optionally as of a given date.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    Public Interface IApplicationCurrencies
        Inherits IBusinessObjectCollection
        ''' <summary>
        ''' Default plus Shadows makes coll(i) return IApplicationCurrency and hides the base
        ''' collection's Item of the same name, so callers need no cast.
        ''' </summary>
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationCurrency
        Overloads Function CreateNew() As IApplicationCurrency
        Shadows Function AddNew() As IApplicationCurrency
        Function Add(ByVal Item As IApplicationCurrency) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationCurrency)
        Overloads Sub Fill(ByVal CurrencyCode As String)
    End Interface

    Public Interface IApplicationCurrency

        Inherits IBusinessObject
        Property CurrencyCode As String
        Property Description As String
        Property CurrencyNumber As String
        Property CurrencySymbol As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        ReadOnly Property Countries() As CALNENIX.API.ApplicationInfo.IApplicationCountries
        ReadOnly Property ExchangeRates() As CALNENIX.API.ApplicationInfo.IApplicationExchangeRates

#Region " Convertion Info "
        ''' <summary>
        ''' The first overload takes only the reference currency code and the second also takes a
        ''' ReferenceDate. Both return a single IApplicationExchangeRate rather than the rates
        ''' collection.
        ''' </summary>
        Function GetCurrentExchangeRate(ByVal ReferenceCurrencyCode As String) As CALNENIX.API.ApplicationInfo.IApplicationExchangeRate
        Function GetCurrentExchangeRate(ByVal ReferenceCurrencyCode As String, ByVal ReferenceDate As Date) As CALNENIX.API.ApplicationInfo.IApplicationExchangeRate

        Property CurrencyPrecision() As Decimal
        ReadOnly Property Organizations() As CALNENIX.API.ApplicationInfo.IApplicationOrganizations
        Property CCPCurrencyCode() As String
#End Region

    End Interface

End Namespace
