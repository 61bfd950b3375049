' Contract for a web login account tied to a customer through MasterCustomerId and SubCustomerId.
' It covers login state, directory start and end dates, preferred language and a hint question
' with its answer. It exposes a Sequences collection and a single BillMeUser record, and both are
' read-only references.
Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Provides interface for a business object.
' </summary>
Public Interface IWebUser
    Inherits IBusinessObject

    Property UserId() As String
    ''' <summary>
    ''' UserId (String) and UserIdNum (Long) are both used as keys: IWebUsers.Fill and
    ''' IWebUserSequences.Fill take both of them.
    ''' </summary>
    Property UserIdNum() As Long
    Property Password() As String
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property LastLoginDate() As Date
    Property DisableLoginFlag() As Boolean
    ReadOnly Property Sequences() As IWebUserSequences
    Property AvailableWebFlag() As Boolean
    Property MembersOnlyFlag() As Boolean
    Property DirectoryStartDate() As Date
    Property DirectoryEndDate() As Date
    Property Comments() As String
    ''' <summary>
    ''' PreferredLanguage and HintQuestionCode each come as an ICode plus a settable string twin.
    ''' </summary>
    Property PreferredLanguage() As ICode
    Property PreferredLanguageString() As String
    ReadOnly Property BillMeUser() As IWebUserBillme
    Property IsPasswordChangeRequired() As Boolean
    Property HintQuestionCode() As ICode
    Property HintQuestionCodeString() As String
    Property HintAnswer() As String
    Property LoginTried() As Integer
End Interface
End Namespace
