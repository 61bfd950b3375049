Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebWidgets objects.
' </summary>
Public Interface IWebWidgets
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebWidget instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebWidget

    ' <summary>
    ' Creates new instance of WebWidget.
    ' </summary>
    ' <returns>Newly created WebWidget instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebWidget

    ' <summary>
    ' Creates new instance of WebWidget and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebWidget instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebWidget


    ' <summary>
    ' Adds a WebWidget instance to the collection.
    ' </summary>
    ' <param name="Item">WebWidget instance to be added to the collection.</param>
    ' <returns>Number of WebWidgets objects in the collection.</returns>
    Function Add(ByVal Item As IWebWidget) As Integer

    ' <summary>
    ' Removes a WebWidget instance from the collection.
    ' </summary>
    ' <param name="Item">WebWidget instance to be removed.</param>
    Sub Remove(ByVal Item As IWebWidget)

    ' <summary>
    ' Populates collection of WebWidgets objects.
    ' </summary>
    ' <param name="WidgetId"></param>
    Sub Fill(ByVal WidgetId As Long)
End Interface
End Namespace
