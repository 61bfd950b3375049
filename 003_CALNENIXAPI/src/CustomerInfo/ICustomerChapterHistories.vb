' Typed collection of ICustomerChapterHistory records, filled by a single Long
' CustomerChapterHistoryId. Overloads lets these typed members sit beside any same-named members
' of IBusinessObjectCollection instead of hiding them.
Namespace CustomerInfo

    Public Interface ICustomerChapterHistories
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerChapterHistory

        Function CreateNew() As ICustomerChapterHistory
        Overloads Function AddNew() As ICustomerChapterHistory

        Overloads Function Add(ByVal Item As ICustomerChapterHistory) As Integer

        Overloads Sub Remove(ByVal Item As ICustomerChapterHistory)

        Overloads Sub Fill(ByVal CustomerChapterHistoryId As Long)

    End Interface

End Namespace
