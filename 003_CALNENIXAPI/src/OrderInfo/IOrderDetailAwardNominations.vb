' Typed collection of IOrderDetailAwardNomination over IBusinessObjectCollection, loaded by Fill
' for one order line. CreateNew and AddNew both return a typed item, Add returns an Integer, and
' Remove takes the item itself.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailAwardNominations
    Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailAwardNomination

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailAwardNomination
        Overloads Function AddNew() As IOrderDetailAwardNomination

        Overloads Function Add(ByVal Item As IOrderDetailAwardNomination) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailAwardNomination)

        Overloads Sub Fill(ByVal OrderNumber As String,
                           ByVal OrderLineNumber As Decimal)

#End Region

    End Interface

End Namespace
