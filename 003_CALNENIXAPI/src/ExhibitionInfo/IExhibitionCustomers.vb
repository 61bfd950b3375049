' Declares the collection contract for exhibitor profiles. It has a default Integer indexer,
' CreateNew, AddNew, Add, Remove, and a Fill by master and sub customer identifiers.
Imports System
Imports CALNENIX.API.Core

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionCustomers
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As IExhibitionCustomer
        Function CreateNew() As IExhibitionCustomer
        Function AddNew() As IExhibitionCustomer
        Function Add(Item As IExhibitionCustomer) As Integer
        Sub Remove(Item As IExhibitionCustomer)

        Sub Fill(MasterCustomerId As String, SubCustomerId As Integer)
#End Region

    End Interface
End Namespace
