Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebShoppingCartItemWorkflows objects.
' </summary>
Public Interface IWebShoppingCartItemWorkflows
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebShoppingCartItemWorkflow instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebShoppingCartItemWorkflow

    ' <summary>
    ' Creates new instance of WebShoppingCartItemWorkflow.
    ' </summary>
    ' <returns>Newly created WebShoppingCartItemWorkflow instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebShoppingCartItemWorkflow

    ' <summary>
    ' Creates new instance of WebShoppingCartItemWorkflow and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebShoppingCartItemWorkflow instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebShoppingCartItemWorkflow


    ' <summary>
    ' Adds a WebShoppingCartItemWorkflow instance to the collection.
    ' </summary>
    ' <param name="Item">WebShoppingCartItemWorkflow instance to be added to the collection.</param>
    ' <returns>Number of WebShoppingCartItemWorkflows objects in the collection.</returns>
    Function Add(ByVal Item As IWebShoppingCartItemWorkflow) As Integer

    ' <summary>
    ' Removes a WebShoppingCartItemWorkflow instance from the collection.
    ' </summary>
    ' <param name="Item">WebShoppingCartItemWorkflow instance to be removed.</param>
    Sub Remove(ByVal Item As IWebShoppingCartItemWorkflow)

    ' <summary>
    ' Populates collection of WebShoppingCartItemWorkflows objects.
    ' </summary>
    ' <param name="WebShoppingCartItemWorkflowId"></param>
    ' <param name="WorkflowId"></param>
    ' <param name="WorkflowName"></param>
    ' <param name="WebShoppingCartItemId"></param>
    Sub Fill(ByVal WebShoppingCartItemWorkflowId As Long, ByVal WorkflowId As String, ByVal WorkflowName As String, ByVal WebShoppingCartItemId As Long)
End Interface
End Namespace
