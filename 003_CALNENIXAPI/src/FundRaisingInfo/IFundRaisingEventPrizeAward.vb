' Declares a prize award and its collection. An award stores only ids, joining a prize, a prize
' option (IFundRaisingEventPrizeOption) and a registrant, plus the usual audit fields and
' ConcurrencyId; it has no navigation properties of its own.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingEventPrizeAward
    Inherits IBusinessObject

    Property FundRaisingEventPrizeAwardId() As Long
    Property FundRaisingEventPrizeId() As Long 'Prize Level
    Property FundRaisingEventPrizeOptionId() As Long
    Property FundRaisingEventRegistrantId() As Long
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
End Interface
Public Interface IFundRaisingEventPrizeAwards
    Inherits IBusinessObjectCollection

    Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventPrizeAward

    Function CreateNew() As IFundRaisingEventPrizeAward

    Function AddNew() As IFundRaisingEventPrizeAward

    Overloads Function Add(ByVal Item As IFundRaisingEventPrizeAward) As Integer

    Overloads Sub Remove(ByVal Item As IFundRaisingEventPrizeAward)

    Overloads Sub Fill(ByVal FundRaisingEventPrizeAwardId As Long)

End Interface

End Namespace
