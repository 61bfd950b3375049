' Declares the collection contract for exhibitor points. It has a default Integer indexer,
' CreateNew, AddNew, Add, Remove, and a Fill taking master customer, sub customer and product
' identifiers.
Imports System
Imports CALNENIX.API.Core

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionCustomerPoints
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As IExhibitionCustomerPoint
        Function CreateNew() As IExhibitionCustomerPoint
        Function AddNew() As IExhibitionCustomerPoint
        Function Add(Item As IExhibitionCustomerPoint) As Integer
        Sub Remove(Item As IExhibitionCustomerPoint)
        Sub Fill(MasterCustomerId As String, SubCustomerId As Integer, ProductId As Long)
#End Region

    End Interface
End Namespace
