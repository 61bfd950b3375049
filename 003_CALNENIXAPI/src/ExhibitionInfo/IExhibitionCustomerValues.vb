' Declares the collection contract for exhibitor standing values. It has a default Integer
' indexer, CreateNew, AddNew, Add, Remove, and a Fill taking the four key values in the same order
' as the item's properties.
Imports System
Imports CALNENIX.API.Core

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionCustomerValues
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As IExhibitionCustomerValue
        Function CreateNew() As IExhibitionCustomerValue
        Function AddNew() As IExhibitionCustomerValue
        Function Add(Item As IExhibitionCustomerValue) As Integer
        Sub Remove(Item As IExhibitionCustomerValue)
        Sub Fill(MasterCustomerId As String, SubCustomerId As Integer, OrganizationId As String, OrganizationUnitId As String)
#End Region

    End Interface
End Namespace
