' Typed collection of IOrderDetailHotel over IBusinessObjectCollection. Fill narrows by four
' values: order number, line number, bridge reservation id and guest last name.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailHotels
        Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailHotel

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailHotel
        Overloads Function AddNew() As IOrderDetailHotel

        Overloads Function Add(ByVal Item As IOrderDetailHotel) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailHotel)

        Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal, ByVal HotelReservationBridgeId As String, ByVal LastName As String)

#End Region

    End Interface

End Namespace
