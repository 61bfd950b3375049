Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebUserBillmes objects.
' </summary>
Public Interface IWebUserBillmes
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebUserBillme instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebUserBillme

    ' <summary>
    ' Creates new instance of WebUserBillme.
    ' </summary>
    ' <returns>Newly created WebUserBillme instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebUserBillme

    ' <summary>
    ' Creates new instance of WebUserBillme and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebUserBillme instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebUserBillme


    ' <summary>
    ' Adds a WebUserBillme instance to the collection.
    ' </summary>
    ' <param name="Item">WebUserBillme instance to be added to the collection.</param>
    ' <returns>Number of WebUserBillmes objects in the collection.</returns>
    Function Add(ByVal Item As IWebUserBillme) As Integer

    ' <summary>
    ' Removes a WebUserBillme instance from the collection.
    ' </summary>
    ' <param name="Item">WebUserBillme instance to be removed.</param>
    Sub Remove(ByVal Item As IWebUserBillme)

    ' <summary>
    ' Populates collection of WebUserBillmes objects.
    ' </summary>
    ' <param name="OrganizationId"></param>
    ' <param name="OrganizationUnitId"></param>
    ' <param name="MasterCustomerId"></param>
    ' <param name="SubCustomerId"></param>
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer)
End Interface
End Namespace
