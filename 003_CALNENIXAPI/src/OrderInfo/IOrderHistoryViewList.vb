' Declares the typed collection contract for order history view rows. Beyond the base collection,
' it adds a fill by order, record type, line and open balance, and two read-only totals.
Namespace OrderInfo
    Public Interface IOrderHistoryViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IOrderHistoryView
        Function CreateNew() As IOrderHistoryView
        Function AddNew() As IOrderHistoryView
        Function Add(ByVal Item As IOrderHistoryView) As Integer
        Sub Remove(ByVal Item As IOrderHistoryView)
        ''' <summary>
        ''' Overloads keeps any Fill inherited from the base collection visible beside this one.
        ''' </summary>
        Overloads Sub Fill(ByVal OrderNumber As String, ByVal RecordType As String, ByVal OrderLineNumber As Decimal, ByVal OpenBalance As Decimal)
        ReadOnly Property TotalActualAmount() As Decimal
        ReadOnly Property TotalOpenBalance() As Decimal
    End Interface

End Namespace
