' Typed collection contract for ICustomerScoreInfo items. Fill takes an Integer
' CustomerScoreInfoId, matching the item's Integer id rather than the Long ids that several
' sibling collections use.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerScoreInfoList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerScoreInfo
        Function CreateNew() As ICustomerScoreInfo
        Function AddNew() As ICustomerScoreInfo
        Function Add(ByVal Item As ICustomerScoreInfo) As Integer
        Sub Remove(ByVal Item As ICustomerScoreInfo)
        Overloads Sub Fill(ByVal CustomerScoreInfoId As Integer)
    End Interface
End Namespace
