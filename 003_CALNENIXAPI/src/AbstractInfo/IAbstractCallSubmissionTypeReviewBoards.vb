' Collection contract for review boards. IAbstractCallSubmissionTypeReviewBoardMember refers back
' to a board by AbstractCallSubmissionTypeReviewBoardId, and Fill here takes that id alone.
Namespace AbstractInfo
Public Interface IAbstractCallSubmissionTypeReviewBoards
Inherits CALNENIX.API.Core.IBusinessObjectCollection

Default ReadOnly Property Item(nIndex As Integer) As IAbstractCallSubmissionTypeReviewBoard
Function CreateNew() As IAbstractCallSubmissionTypeReviewBoard
Function AddNew() As IAbstractCallSubmissionTypeReviewBoard
Function Add(Item As IAbstractCallSubmissionTypeReviewBoard) As Integer
Sub Remove(Item As IAbstractCallSubmissionTypeReviewBoard)
Sub Fill(AbstractCallSubmissionTypeReviewBoardId As Long)
End Interface
End Namespace
