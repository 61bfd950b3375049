' Collection contract for IINV610Upload rows, indexed by position and loaded by Fill with a
' reporting job, order number and order line.
Namespace InventoriedProductInfo
Public Interface IINV610Uploads
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IINV610Upload
    Function CreateNew() As IINV610Upload
    Function AddNew() As IINV610Upload
    Function Add(ByVal Item As IINV610Upload) As Integer
    Sub Remove(ByVal Item As IINV610Upload)
    ''' <summary>
    ''' OrderLineNumber is passed as a Decimal to match the element property, so an Integer line
    ''' number widens implicitly.
    ''' </summary>
    Overloads Sub Fill(ByVal ReportingJobId As Long, ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal)

End Interface

End Namespace
