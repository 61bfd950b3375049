' Declares a topic assignment for an abstract submission, flagged as primary or not by
' PrimaryTopicFlag, and its typed collection.
Imports CALNENIX.API.Core

Namespace AbstractInfo
Public Interface IAbstractSubmissionTopic
    Inherits Core.IBusinessObject

    Property AbstractSubmissionId As Long
    Property TopicCode As ICode
    Property TopicCodeString As String
    Property PrimaryTopicFlag As Boolean
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property AbstractSubmissionInfo As IAbstractSubmission
    Property Topic As String

End Interface

Public Interface IAbstractSubmissionTopics
    Inherits Core.IBusinessObjectCollection
    Default ReadOnly Property Item(nIndex As Integer) As IAbstractSubmissionTopic
    Function CreateNew() As IAbstractSubmissionTopic
    Function AddNew() As IAbstractSubmissionTopic
    Function Add(Item As IAbstractSubmissionTopic) As Integer
    Sub Remove(Item As IAbstractSubmissionTopic)

    ''' <summary>
    ''' Unlike the sibling collections, Fill takes two arguments, the submission id and a Topic
    ''' string, which match the item's AbstractSubmissionId and Topic properties.
    ''' </summary>
    Sub Fill(AbstractSubmissionId As Long, Topic As String)

End Interface
End Namespace
