' Typed collection of IOrderDetailECDInfo over IBusinessObjectCollection. Fill takes the full
' three-part key of order number, line number and file id.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailECDInfoList
    Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailECDInfo

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailECDInfo
        Overloads Function AddNew() As IOrderDetailECDInfo

        Overloads Function Add(ByVal Item As IOrderDetailECDInfo) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailECDInfo)

        Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal, ByVal FileId As Long)

#End Region

    End Interface
End Namespace
