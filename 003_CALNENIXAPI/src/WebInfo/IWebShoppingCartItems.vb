Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebShoppingCartItems objects.
' </summary>
Public Interface IWebShoppingCartItems
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebShoppingCartItem instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebShoppingCartItem

    ' <summary>
    ' Creates new instance of WebShoppingCartItem.
    ' </summary>
    ' <returns>Newly created WebShoppingCartItem instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebShoppingCartItem

    ' <summary>
    ' Creates new instance of WebShoppingCartItem and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebShoppingCartItem instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebShoppingCartItem


    ' <summary>
    ' Adds a WebShoppingCartItem instance to the collection.
    ' </summary>
    ' <param name="Item">WebShoppingCartItem instance to be added to the collection.</param>
    ' <returns>Number of WebShoppingCartItems objects in the collection.</returns>
    Function Add(ByVal Item As IWebShoppingCartItem) As Integer

    ' <summary>
    ' Removes a WebShoppingCartItem instance from the collection.
    ' </summary>
    ' <param name="Item">WebShoppingCartItem instance to be removed.</param>
    Sub Remove(ByVal Item As IWebShoppingCartItem)

    ' <summary>
    ' Populates collection of WebShoppingCartItems objects.
    ' </summary>
    ' <param name="WebShoppingCartItemId"></param>
    Sub Fill(ByVal WebShoppingCartItemId As Long)

    ''' <summary>
    ''' The second overload also takes QualifiedRateStructures, which matches the item's String
    ''' property of that name. The first overload omits it.
    ''' </summary>
    Function GetProductInfo(ByVal ProductId As Long) As ICalmedorWebProductView
    Function GetProductInfo(ByVal ProductId As Long, ByVal QualifiedRateStructures As String) As ICalmedorWebProductView
    ''' <summary>
    ''' GetBaseCurrencyCode takes no argument, so its result does not depend on any one item's
    ''' CurrencyCode or PreferredCurrency.
    ''' </summary>
    Function GetBaseCurrencyCode() As String
    ''' <summary>
    ''' The description lookups take the raw code strings that an item holds in RateStructure and
    ''' RateCode. The rate code lookup also needs the item's Subsystem string.
    ''' </summary>
    Function GetRateStructureDescription(ByVal RateStructure As String) As String
    ''' <summary>
    ''' GetCurrencySymbol takes a currency code string, such as an item's CurrencyCode or
    ''' PreferredCurrency.
    ''' </summary>
    Function GetCurrencySymbol(ByVal CurrencyCode As String) As String
    Function GetRateCodeDescription(ByVal Subsystem As String, ByVal RateCode As String) As String

End Interface
End Namespace
