Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebSurveyResponses objects.
' </summary>
Public Interface IWebSurveyResponses
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebSurveyResponse instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebSurveyResponse

    ' <summary>
    ' Creates new instance of WebSurveyResponse.
    ' </summary>
    ' <returns>Newly created WebSurveyResponse instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebSurveyResponse

    ' <summary>
    ' Creates new instance of WebSurveyResponse and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebSurveyResponse instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebSurveyResponse


    ' <summary>
    ' Adds a WebSurveyResponse instance to the collection.
    ' </summary>
    ' <param name="Item">WebSurveyResponse instance to be added to the collection.</param>
    ' <returns>Number of WebSurveyResponses objects in the collection.</returns>
    Function Add(ByVal Item As IWebSurveyResponse) As Integer

    ' <summary>
    ' Removes a WebSurveyResponse instance from the collection.
    ' </summary>
    ' <param name="Item">WebSurveyResponse instance to be removed.</param>
    Sub Remove(ByVal Item As IWebSurveyResponse)


    ' <summary>
    ' Populates collection of WebSurveyResponses objects.
    ' </summary>
    ' <param name="WebSurveyQuestionId"></param>
    ' <param name="ResponseId"></param>
    Sub Fill(ByVal WebSurveyQuestionId As Long, ByVal ResponseId As Integer)
End Interface
End Namespace
