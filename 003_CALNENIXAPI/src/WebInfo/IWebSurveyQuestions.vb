Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines an interface for a strongly typed collection of WebSurveyQuestions objects.
' </summary>
Public Interface IWebSurveyQuestions
    Inherits IBusinessObjectCollection

    ' <summary>
    ' Provides default indexer to access instances stored in the collection.
    ' </summary>
    ' <param name="nIndex">Index to reference a specific WebSurveyQuestion instance.</param>
    Default ReadOnly Property Item(nIndex As Integer) As CALNENIX.API.WebInfo.IWebSurveyQuestion

    ' <summary>
    ' Creates new instance of WebSurveyQuestion.
    ' </summary>
    ' <returns>Newly created WebSurveyQuestion instance.</returns>
    Function CreateNew() As CALNENIX.API.WebInfo.IWebSurveyQuestion

    ' <summary>
    ' Creates new instance of WebSurveyQuestion and add it to the interal collection.
    ' </summary>
    ' <returns>Newly created WebSurveyQuestion instance.</returns>
    Function AddNew() As CALNENIX.API.WebInfo.IWebSurveyQuestion


    ' <summary>
    ' Adds a WebSurveyQuestion instance to the collection.
    ' </summary>
    ' <param name="Item">WebSurveyQuestion instance to be added to the collection.</param>
    ' <returns>Number of WebSurveyQuestions objects in the collection.</returns>
    Function Add(ByVal Item As IWebSurveyQuestion) As Integer

    ' <summary>
    ' Removes a WebSurveyQuestion instance from the collection.
    ' </summary>
    ' <param name="Item">WebSurveyQuestion instance to be removed.</param>
    Sub Remove(ByVal Item As IWebSurveyQuestion)

    ' <summary>
    ' Populates collection of WebSurveyQuestions objects.
    ' </summary>
    ' <param name="WebSurveyQuestionId"></param>
    Sub Fill(ByVal WebSurveyQuestionId As Long)
End Interface
End Namespace
