' Declares the typed collection of IOrderDetailMeetingAttendanceView rows, with indexer, create,
' add and remove members over IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace OrderInfo

Public Interface IOrderDetailMeetingAttendanceViewList
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailMeetingAttendanceView

    Function CreateNew() As IOrderDetailMeetingAttendanceView
    Function AddNew() As IOrderDetailMeetingAttendanceView
    Function Add(ByVal Item As IOrderDetailMeetingAttendanceView) As Integer
    Sub Remove(ByVal Item As IOrderDetailMeetingAttendanceView)

    ''' <summary>
    ''' Fill takes eight keys covering organization, product, order line, ship-to customer and
    ''' employer, and a caller must supply every one of them in this order.
    ''' </summary>
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ProductId As Long,
    ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal, ByVal ShipMasterCustomerId As String,
    ByVal ShipSubCustomerId As Integer, ByVal Employerid As String)
End Interface
End Namespace
