' Contract for one answer to an application question on a shopping-cart line.
' IWebShoppingCartItemQuestionnaires.Fill loads answers by ApplicationQuestionId and
' WebShoppingCartItemId.
Imports CALNENIX.API.Core
Imports System


Namespace WebInfo

' <summary>
' Provides interface for a business object.
' </summary>
Public Interface IWebShoppingCartItemQuestionnaire
    Inherits IBusinessObject

    Property ApplicationQuestionId() As Long
    Property WebShoppingCartItemId() As Long
    Property QuestionResponseSeq() As Integer
    Property ProductId() As Long
    Property QuestionText() As String
    Property AnswerText() As String
    Property AnswerSubcode() As String
    Property AnswerDate() As Date
    Property CustomerResponseDate() As Date
    Property UniqueId() As Long
    ''' <summary>
    ''' RateStructure is an ICode with a string twin here, whereas
    ''' IWebShoppingCartItem.RateStructure is a plain string.
    ''' </summary>
    Property RateStructure() As ICode
    Property RateStructureString() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As String
End Interface
End Namespace
