' Declares a typed list of exchange rates, filled by currency code, base currency code and rate
' date. A rate record holds a rate date, a Decimal rate, an end date, the currency as ICode and
' String, a plain-String base currency and a link back to its currency.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    Public Interface IApplicationExchangeRates
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationExchangeRate
        Overloads Function CreateNew() As IApplicationExchangeRate
        Shadows Function AddNew() As IApplicationExchangeRate
        Function Add(ByVal Item As IApplicationExchangeRate) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationExchangeRate)
        Overloads Sub Fill(ByVal CurrencyCode As String, ByVal BaseCurrencyCode As String, ByVal XrateDate As Date)

    End Interface

    Public Interface IApplicationExchangeRate
        Inherits IBusinessObject

        Property XrateDate() As Date
        Property Xrate() As Decimal
        Property EndDate As Date
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
        Property CurrencyCode As Core.ICode
        Property CurrencyCodeString As String
        ReadOnly Property ApplicationCurrency As IApplicationCurrency
        ReadOnly Property EndDateString As String
        Property BaseCurrencyCode As String

        ''' <summary>
        ''' One overload checks whether the rate is current against a caller-given ReferenceDate;
        ''' the other takes no date argument.
        ''' </summary>
        Function IsExchangeRateCurrent() As Boolean
        Function IsExchangeRateCurrent(ByVal ReferenceDate As Date) As Boolean
    End Interface

End Namespace
