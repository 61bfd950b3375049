' Contract for one response option of a survey question, identified by WebSurveyQuestionId plus
' ResponseId.
Imports CALNENIX.API.Core
Imports System


Namespace WebInfo

' <summary>
' Provides interface for a business object.
' </summary>
Public Interface IWebSurveyResponse
    Inherits IBusinessObject

    Property WebSurveyQuestionId() As Long
    ''' <summary>
    ''' ResponseId is an Integer while ResponseCount is a Long, so the two values cannot be swapped
    ''' without a conversion.
    ''' </summary>
    Property ResponseId() As Integer
    Property ResponseLabel() As String
    Property ResponseData() As String
    Property ResponseCount() As Long
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

End Interface
End Namespace
