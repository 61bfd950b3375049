Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebSegProductMembershipInfoView objects.
' </summary>
Public Interface IWebSegProductMembershipInfoViewList
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebSegProductMembershipInfoView instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebSegProductMembershipInfoView

    ' <summary>
    ' Creates new instance of WebSegProductMembershipInfoView.
    ' </summary>
    ' <returns>Newly created WebSegProductMembershipInfoView instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebSegProductMembershipInfoView

    ' <summary>
    ' Creates new instance of WebSegProductMembershipInfoView and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebSegProductMembershipInfoView instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebSegProductMembershipInfoView


    ' <summary>
    ' Adds a WebSegProductMembershipInfoView instance to the collection.
    ' </summary>
    ' <param name="Item">WebSegProductMembershipInfoView instance to be added to the collection.</param>
    ' <returns>Number of WebSegProductMembershipInfoView objects in the collection.</returns>
    Function Add(ByVal Item As IWebSegProductMembershipInfoView) As Integer

    ' <summary>
    ' Removes a WebSegProductMembershipInfoView instance from the collection.
    ' </summary>
    ' <param name="Item">WebSegProductMembershipInfoView instance to be removed.</param>
    Sub Remove(ByVal Item As IWebSegProductMembershipInfoView)
    ''' <summary>
    ''' Fill takes a Rank string rather than a key. Unlike the employment view, items here have a
    ''' settable Rank, so a loaded item's Rank can still be changed through this interface.
    ''' </summary>
    Sub Fill(ByVal Rank As String)
End Interface
End Namespace
