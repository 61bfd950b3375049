' Declares the typed collection of IOrderDetail lines, with a Fill keyed by order number and an
' Integer line number.
Imports CALNENIX.API.Core

Namespace OrderInfo


Public Interface IOrderDetails
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetail

    Function CreateNew() As IOrderDetail
    Function AddNew() As IOrderDetail
       Function Add(ByVal Item As IOrderDetail) As Integer
    Sub Remove(ByVal Item As IOrderDetail)

    Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Integer)
    ''' <summary>
    ''' CopyCCorDDInfoOnOrderLines takes a source line number and returns a Boolean.
    ''' </summary>
    Function CopyCCorDDInfoOnOrderLines(ByVal SourceOrderLineNumber As Integer) As Boolean

End Interface
End Namespace
