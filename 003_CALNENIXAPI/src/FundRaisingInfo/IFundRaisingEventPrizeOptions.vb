' Declares a prize option and its collection. Each option belongs to a prize by
' FundRaisingEventPrizeId, carries a code pair (ICode and String) and a description, and is
' bounded by ValidFromDate and ValidToDate, with ActiveFlag and SortOrder beside them.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingEventPrizeOption
    Inherits IBusinessObject

    Property FundRaisingEventPrizeId() As Long 'PrizeLevelId
    Property FundRaisingEventPrizeOptionId() As Long
    Property SortOrder() As Integer
    Property ValidToDate() As DateTime
    Property Comments() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' ValidFromDate is declared after the audit fields but pairs with ValidToDate.
    ''' </summary>
    Property ValidFromDate() As DateTime
    Property ActiveFlag() As Boolean
    Property PrizeOptionCode() As ICode
    Property PrizeOptionCodeString() As String
    Property PrizeOptionDescription() As String
End Interface
Public Interface IFundRaisingEventPrizeOptions
    Inherits IBusinessObjectCollection

    Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventPrizeOption

    Function CreateNew() As IFundRaisingEventPrizeOption

    Function AddNew() As IFundRaisingEventPrizeOption

    Overloads Function Add(ByVal Item As IFundRaisingEventPrizeOption) As Integer

    Overloads Sub Remove(ByVal Item As IFundRaisingEventPrizeOption)

    Overloads Sub Fill(ByVal FundRaisingEventPrizeOptionId As Long)

End Interface

End Namespace
