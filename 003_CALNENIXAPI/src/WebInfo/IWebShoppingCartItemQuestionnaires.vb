Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebShoppingCartItemQuestionnaires objects.
' </summary>
Public Interface IWebShoppingCartItemQuestionnaires
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebShoppingCartItemQuestionnaire instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebShoppingCartItemQuestionnaire

    ' <summary>
    ' Creates new instance of WebShoppingCartItemQuestionnaire.
    ' </summary>
    ' <returns>Newly created WebShoppingCartItemQuestionnaire instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebShoppingCartItemQuestionnaire

    ' <summary>
    ' Creates new instance of WebShoppingCartItemQuestionnaire and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebShoppingCartItemQuestionnaire instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebShoppingCartItemQuestionnaire


    ' <summary>
    ' Adds a WebShoppingCartItemQuestionnaire instance to the collection.
    ' </summary>
    ' <param name="Item">WebShoppingCartItemQuestionnaire instance to be added to the collection.</param>
    ' <returns>Number of WebShoppingCartItemQuestionnaires objects in the collection.</returns>
    Function Add(ByVal Item As IWebShoppingCartItemQuestionnaire) As Integer

    ' <summary>
    ' Removes a WebShoppingCartItemQuestionnaire instance from the collection.
    ' </summary>
    ' <param name="Item">WebShoppingCartItemQuestionnaire instance to be removed.</param>
    Sub Remove(ByVal Item As IWebShoppingCartItemQuestionnaire)

    ' <summary>
    ' Populates collection of WebShoppingCartItemQuestionnaires objects.
    ' </summary>
    ' <param name="ApplicationQuestionId"></param>
    ' <param name="WebShoppingCartItemId"></param>
    Sub Fill(ByVal ApplicationQuestionId As Long, ByVal WebShoppingCartItemId As Long)
End Interface
End Namespace
