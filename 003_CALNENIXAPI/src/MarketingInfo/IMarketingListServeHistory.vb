' Declares a serve history record holding an e-mail date and recipient count with organization,
' unit and list code, plus a typed collection filled by a single Long history id.
Namespace MarketingInfo
Public Interface IMarketingListServeHistory
    Inherits CALNENIX.API.Core.IBusinessObject

    Property MarketingListServeHistoryId() As Long
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property EmailDate() As DateTime
    Property RecipientCount() As Long
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ''' <summary>
    ''' ListCode is declared without parentheses, which VB treats the same as the parenthesized
    ''' property declarations above.
    ''' </summary>
    Property ListCode As String

End Interface

Public Interface IMarketingListServeHistories
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingListServeHistory
    Function CreateNew() As IMarketingListServeHistory
    Function AddNew() As IMarketingListServeHistory
    Function Add(ByVal Item As IMarketingListServeHistory) As Integer
    Sub Remove(ByVal Item As IMarketingListServeHistory)
    Sub Fill(ByVal MarketingListServeHistoryId As Long)
End Interface
End Namespace
