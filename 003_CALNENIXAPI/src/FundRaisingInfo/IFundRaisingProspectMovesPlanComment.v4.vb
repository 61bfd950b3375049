' Declares one comment entry on a moves plan, keyed by the plan id and a CommentSeq number. The
' text and comment date can be set, while the audit and ConcurrencyId members are read-only.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

  Public Interface IFundRaisingProspectMovesPlanComment
    Inherits IBusinessObject


    Property FundRaisingProspectMovesPlanId As Long
    Property CommentSeq As Long
    Property Comments As String
    Property CommentDate As DateTime
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ConcurrencyId As Long
  End Interface

End Namespace
