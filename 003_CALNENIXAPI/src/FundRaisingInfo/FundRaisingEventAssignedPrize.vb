' Declares a link record that assigns a prize, by FundRaisingEventPrizeId, to an event detail, by
' FundRaisingEventDetailId, under its own FundRaisingEventAssignedPrizeId, plus a collection
' contract. Only the three ids are settable; the audit fields and ConcurrencyId are read-only.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventAssignedPrize
        Inherits IBusinessObject
        Property FundRaisingEventAssignedPrizeId As Long
        Property FundRaisingEventPrizeId As Long
        Property FundRaisingEventDetailId As Long
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

    End Interface

    Public Interface IFundRaisingEventAssignedPrizes
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingEventAssignedPrize
        Function CreateNew() As IFundRaisingEventAssignedPrize
        Function AddNew() As IFundRaisingEventAssignedPrize
        Function Add(Item As IFundRaisingEventAssignedPrize) As Integer
        Sub Remove(Item As IFundRaisingEventAssignedPrize)
        ''' <summary>
        ''' Fill takes the assigned-prize id, not the prize id or the event detail id.
        ''' </summary>
        Sub Fill(FundRaisingEventAssignedPrizeId As Long)
    End Interface
End Namespace
