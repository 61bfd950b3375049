Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebShoppingCartItemBadges objects.
' </summary>
Public Interface IWebShoppingCartItemBadges
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebShoppingCartItemBadge instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebShoppingCartItemBadge

    ' <summary>
    ' Creates new instance of WebShoppingCartItemBadge.
    ' </summary>
    ' <returns>Newly created WebShoppingCartItemBadge instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebShoppingCartItemBadge

    ' <summary>
    ' Creates new instance of WebShoppingCartItemBadge and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebShoppingCartItemBadge instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebShoppingCartItemBadge


    ' <summary>
    ' Adds a WebShoppingCartItemBadge instance to the collection.
    ' </summary>
    ' <param name="Item">WebShoppingCartItemBadge instance to be added to the collection.</param>
    ' <returns>Number of WebShoppingCartItemBadges objects in the collection.</returns>
    Function Add(ByVal Item As IWebShoppingCartItemBadge) As Integer

    ' <summary>
    ' Removes a WebShoppingCartItemBadge instance from the collection.
    ' </summary>
    ' <param name="Item">WebShoppingCartItemBadge instance to be removed.</param>
    Sub Remove(ByVal Item As IWebShoppingCartItemBadge)

    ' <summary>
    ' Populates collection of WebShoppingCartItemBadges objects.
    ' </summary>
    ' <param name="WebShoppingCartItemBadgeId"></param>
    Sub Fill(ByVal WebShoppingCartItemBadgeId As Long)

End Interface
End Namespace
