Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebSegProductOthersInfoView objects.
' </summary>
Public Interface IWebSegProductOthersInfoViewList
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebSegProductOthersInfoView instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebSegProductOthersInfoView

    ' <summary>
    ' Creates new instance of WebSegProductOthersInfoView.
    ' </summary>
    ' <returns>Newly created WebSegProductOthersInfoView instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebSegProductOthersInfoView

    ' <summary>
    ' Creates new instance of WebSegProductOthersInfoView and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebSegProductOthersInfoView instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebSegProductOthersInfoView


    ' <summary>
    ' Adds a WebSegProductOthersInfoView instance to the collection.
    ' </summary>
    ' <param name="Item">WebSegProductOthersInfoView instance to be added to the collection.</param>
    ' <returns>Number of WebSegProductOthersInfoView objects in the collection.</returns>
    Function Add(ByVal Item As IWebSegProductOthersInfoView) As Integer

    ' <summary>
    ' Removes a WebSegProductOthersInfoView instance from the collection.
    ' </summary>
    ' <param name="Item">WebSegProductOthersInfoView instance to be removed.</param>
    Sub Remove(ByVal Item As IWebSegProductOthersInfoView)
    ''' <summary>
    ''' Fill takes a Rank string, not an id, and the elements have a settable Rank property of the
    ''' same name. Nothing or an empty string is accepted by the signature.
    ''' </summary>
    Sub Fill(ByVal Rank As String)
End Interface
End Namespace
