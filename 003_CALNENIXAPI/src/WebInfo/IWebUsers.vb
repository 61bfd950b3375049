Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebUsers objects.
' </summary>
Public Interface IWebUsers
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebUser instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebUser

    ' <summary>
    ' Creates new instance of WebUser.
    ' </summary>
    ' <returns>Newly created WebUser instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebUser

    ' <summary>
    ' Creates new instance of WebUser and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebUser instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebUser


    ' <summary>
    ' Adds a WebUser instance to the collection.
    ' </summary>
    ' <param name="Item">WebUser instance to be added to the collection.</param>
    ' <returns>Number of WebUsers objects in the collection.</returns>
    Function Add(ByVal Item As IWebUser) As Integer

    ' <summary>
    ' Removes a WebUser instance from the collection.
    ' </summary>
    ' <param name="Item">WebUser instance to be removed.</param>
    Sub Remove(ByVal Item As IWebUser)

    ' <summary>
    ' Populates collection of WebUsers objects.
    ' </summary>
    ' <param name="UserId"></param>
    ' <param name="UserIdNum"></param>
    Sub Fill(ByVal UserId As String, ByVal UserIdNum As Long)
End Interface
End Namespace
