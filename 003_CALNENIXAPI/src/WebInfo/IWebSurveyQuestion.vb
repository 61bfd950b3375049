' Contract for a web survey question with its description, start and end dates and question text.
' Its response options are exposed as an IWebSurveyResponses collection.
Imports CALNENIX.API.Core
Imports System


Namespace WebInfo

' <summary>
' Provides interface for a business object.
' </summary>
Public Interface IWebSurveyQuestion
    Inherits IBusinessObject

    Property WebSurveyQuestionId() As Long
    Property Description() As String
    Property SurveyStartDate() As Date
    Property SurveyEndDate() As Date
    Property Question() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' Each response carries a WebSurveyQuestionId, and the collection's Fill takes that id
    ''' together with a ResponseId.
    ''' </summary>
    ReadOnly Property Responses() As IWebSurveyResponses
End Interface
End Namespace
