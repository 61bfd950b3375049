' Declares the link between a call submission type and a topic, and a collection of such links.
Namespace AbstractInfo
Public Interface IAbstractCallSubmissionTypeTopic
Inherits CALNENIX.API.Core.IBusinessObject
		Property AbstractCallSubmissionTypeTopicId As Long
		Property OrganizationId As String
		Property OrganizationUnitId As String
		Property AbstractCallCode As String
		Property SubmissionTypeCode As String
		ReadOnly Property AddedOn As DateTime
		ReadOnly Property AddedBy As String
		ReadOnly Property ChangedOn As DateTime
		ReadOnly Property ChangedBy As String
		ReadOnly Property ConcurrencyId As Long
		''' <summary>
		''' TopicCode is a plain String. Most code properties in AbstractInfo are exposed as an
		''' ICode with a String twin, but no code object is available here.
		''' </summary>
		Property TopicCode As String

End Interface
Public Interface IAbstractCallSubmissionTypeTopics
Inherits CALNENIX.API.Core.IBusinessObjectCollection

Default ReadOnly Property Item(nIndex As Integer) As IAbstractCallSubmissionTypeTopic
Function CreateNew() As IAbstractCallSubmissionTypeTopic
Function AddNew() As IAbstractCallSubmissionTypeTopic
Function Add(Item As IAbstractCallSubmissionTypeTopic) As Integer
Sub Remove(Item As IAbstractCallSubmissionTypeTopic)
Sub Fill(AbstractCallSubmissionTypeTopicId As Long)
End Interface
End Namespace
