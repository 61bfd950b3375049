' Typed collection contract for ICustomerRelatedDocument items. A Default Integer indexer lets
' callers write docs(i), and Fill takes a Long CustomerRelatedDocumentId.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerRelatedDocuments
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerRelatedDocument
        Function CreateNew() As ICustomerRelatedDocument
        Function AddNew() As ICustomerRelatedDocument
        Function Add(ByVal Item As ICustomerRelatedDocument) As Integer
        Sub Remove(ByVal Item As ICustomerRelatedDocument)
        Overloads Sub Fill(ByVal CustomerRelatedDocumentId As Long)
    End Interface
End Namespace
