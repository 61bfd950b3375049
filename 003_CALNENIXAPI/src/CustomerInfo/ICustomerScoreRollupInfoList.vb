' Typed collection contract for ICustomerScoreRollupInfo items, with a Default Integer indexer,
' creation, add and remove members, and a Fill keyed by an Integer CustomerScoreRollupInfoId that
' matches the item's read-only id.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerScoreRollupInfoList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerScoreRollupInfo
        Function CreateNew() As ICustomerScoreRollupInfo
        Function AddNew() As ICustomerScoreRollupInfo
        Function Add(ByVal Item As ICustomerScoreRollupInfo) As Integer
        Sub Remove(ByVal Item As ICustomerScoreRollupInfo)
        Overloads Sub Fill(ByVal CustomerScoreRollupInfoId As Integer)
    End Interface
End Namespace
