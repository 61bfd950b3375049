' Typed collection of IOrderDetailCCInfo over IBusinessObjectCollection. Fill loads the entries
' for one order line and takes an Integer line number, matching
' IOrderDetailCCInfo.OrderLineNumber.
Imports CALNENIX.API.Core
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.CustomerInfo

Namespace OrderInfo
    Public Interface IOrderDetailCCInfoList
    Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailCCInfo

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailCCInfo
        Overloads Function AddNew() As IOrderDetailCCInfo

        Overloads Function Add(ByVal Item As IOrderDetailCCInfo) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailCCInfo)

        Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Integer)

#End Region

    End Interface
End Namespace
