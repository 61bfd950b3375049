' Typed collection of IOrderDetailAsync lines layered on IBusinessObjectCollection. Callers
' create, add and remove lines through typed overloads and load them with Fill, keyed by staged
' order id and onsite line number.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailAsyncs
        Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailAsync

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailAsync
        Overloads Function AddNew() As IOrderDetailAsync

        Overloads Function Add(ByVal Item As IOrderDetailAsync) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailAsync)

        Overloads Sub Fill(ByVal OrderMasterAsyncId As Long,
                           ByVal OnsiteOrderLineNumber As Decimal)

#End Region

    End Interface

End Namespace
