' Typed collection contract for ICustomerRelatedDocumentHouseholdView rows, layered on
' IBusinessObjectCollection with an Integer indexer, creation, add and remove members, and a Fill
' keyed by a Long CustomerRelatedDocumentId.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerRelatedDocumentHouseholdViewList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerRelatedDocumentHouseholdView
        Function CreateNew() As ICustomerRelatedDocumentHouseholdView
        Function AddNew() As ICustomerRelatedDocumentHouseholdView
        Function Add(ByVal Item As ICustomerRelatedDocumentHouseholdView) As Integer
        Sub Remove(ByVal Item As ICustomerRelatedDocumentHouseholdView)
        ''' <summary>
        ''' Overloads lets this Fill sit beside any inherited Fill of the same name instead of
        ''' hiding it.
        ''' </summary>
        Overloads Sub Fill(ByVal CustomerRelatedDocumentId As Long)


    End Interface
End Namespace
