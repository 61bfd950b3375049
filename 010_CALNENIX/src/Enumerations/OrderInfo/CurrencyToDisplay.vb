' Gives InvoiceCurrency the value 0, which is the default, and BaseCurrency the value 1.
Namespace Enumerations.OrderInfo
Public Enum CurrencyToDisplay
    InvoiceCurrency
    BaseCurrency
End Enum
End Namespace
