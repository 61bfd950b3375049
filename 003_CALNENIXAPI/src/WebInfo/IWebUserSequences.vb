Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebUserSequences objects.
' </summary>
Public Interface IWebUserSequences
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebUserSequence instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebUserSequence

    ' <summary>
    ' Creates new instance of WebUserSequence.
    ' </summary>
    ' <returns>Newly created WebUserSequence instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebUserSequence

    ' <summary>
    ' Creates new instance of WebUserSequence and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebUserSequence instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebUserSequence


    ' <summary>
    ' Adds a WebUserSequence instance to the collection.
    ' </summary>
    ' <param name="Item">WebUserSequence instance to be added to the collection.</param>
    ' <returns>Number of WebUserSequences objects in the collection.</returns>
    Function Add(ByVal Item As IWebUserSequence) As Integer

    ' <summary>
    ' Removes a WebUserSequence instance from the collection.
    ' </summary>
    ' <param name="Item">WebUserSequence instance to be removed.</param>
    Sub Remove(ByVal Item As IWebUserSequence)

    ' <summary>
    ' Populates collection of WebUserSequences objects.
    ' </summary>
    ' <param name="UserId"></param>
    ' <param name="UserIdNum"></param>
    ' <param name="Sequence"></param>
    Sub Fill(ByVal UserId As String, ByVal UserIdNum As Long, ByVal Sequence As Integer)
End Interface
End Namespace
