Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebSegEmploymentEmployeesInfoView objects.
' </summary>
Public Interface IWebSegEmploymentEmployeesInfoViewList
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebSegEmploymentEmployeesInfoView instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebSegEmploymentEmployeesInfoView

    ' <summary>
    ' Creates new instance of WebSegEmploymentEmployeesInfoView.
    ' </summary>
    ' <returns>Newly created WebSegEmploymentEmployeesInfoView instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebSegEmploymentEmployeesInfoView

    ' <summary>
    ' Creates new instance of WebSegEmploymentEmployeesInfoView and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebSegEmploymentEmployeesInfoView instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebSegEmploymentEmployeesInfoView


    ' <summary>
    ' Adds a WebSegEmploymentEmployeesInfoView instance to the collection.
    ' </summary>
    ' <param name="Item">WebSegEmploymentEmployeesInfoView instance to be added to the collection.</param>
    ' <returns>Number of WebSegEmploymentEmployeesInfoView objects in the collection.</returns>
    Function Add(ByVal Item As IWebSegEmploymentEmployeesInfoView) As Integer

    ' <summary>
    ' Removes a WebSegEmploymentEmployeesInfoView instance from the collection.
    ' </summary>
    ' <param name="Item">WebSegEmploymentEmployeesInfoView instance to be removed.</param>
    Sub Remove(ByVal Item As IWebSegEmploymentEmployeesInfoView)
    ''' <summary>
    ''' Fill takes a Rank string rather than a key. The element type exposes Rank only as ReadOnly,
    ''' so a rank can be picked when filling but cannot be changed afterwards on a loaded item
    ''' through this interface.
    ''' </summary>
    Sub Fill(ByVal Rank As String)
End Interface
End Namespace
