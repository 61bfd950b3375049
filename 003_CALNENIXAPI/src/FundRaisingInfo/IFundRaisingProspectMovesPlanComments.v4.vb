' Declares the typed collection of moves plan comments, with an Integer-indexed ItemById,
' CreateNew, AddNew, Add and Remove members. Its Fill takes a plan id followed by a comment
' sequence, the same two values that key IFundRaisingProspectMovesPlanComment.
Imports CALNENIX.API.Core


Namespace FundRaisingInfo

  Public Interface IFundRaisingProspectMovesPlanComments
    Inherits IBusinessObjectCollection
    Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingProspectMovesPlanComment
    Function CreateNew() As IFundRaisingProspectMovesPlanComment
    Function AddNew() As IFundRaisingProspectMovesPlanComment
    Overloads Function Add(Item As IFundRaisingProspectMovesPlanComment) As Integer
    Overloads Sub Remove(Item As IFundRaisingProspectMovesPlanComment)
    Sub Fill(
     FundRaisingProspectMovesPlanId As Long,
     CommentSeq As Long
)

  End Interface

End Namespace
