Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebSegCommitteeMembersInfoView objects.
' </summary>
Public Interface IWebSegCommitteeMembersInfoViewList
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebSegCommitteeMembersInfoView instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebSegCommitteeMembersInfoView

    ' <summary>
    ' Creates new instance of WebSegCommitteeMembersInfoView.
    ' </summary>
    ' <returns>Newly created WebSegCommitteeMembersInfoView instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebSegCommitteeMembersInfoView

    ' <summary>
    ' Creates new instance of WebSegCommitteeMembersInfoView and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebSegCommitteeMembersInfoView instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebSegCommitteeMembersInfoView


    ' <summary>
    ' Adds a WebSegCommitteeMembersInfoView instance to the collection.
    ' </summary>
    ' <param name="Item">WebSegCommitteeMembersInfoView instance to be added to the collection.</param>
    ' <returns>Number of WebSegCommitteeMembersInfoView objects in the collection.</returns>
    Function Add(ByVal Item As IWebSegCommitteeMembersInfoView) As Integer

    ' <summary>
    ' Removes a WebSegCommitteeMembersInfoView instance from the collection.
    ' </summary>
    ' <param name="Item">WebSegCommitteeMembersInfoView instance to be removed.</param>
    Sub Remove(ByVal Item As IWebSegCommitteeMembersInfoView)
    ''' <summary>
    ''' This Fill takes a Rank string rather than an id. Rank is also the name of a property on the
    ''' employment, product membership and product others views. Because it is a String, Nothing or
    ''' an empty value can be passed, and the implementation decides what either one does.
    ''' </summary>
    Sub Fill(ByVal Rank As String)
End Interface
End Namespace
