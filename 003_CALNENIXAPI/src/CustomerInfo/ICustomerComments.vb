' Typed collection of ICustomerComment with indexed access, creation, add and remove, and a Fill
' keyed by the Long CustomerCommentId.
Namespace CustomerInfo
    Public Interface ICustomerComments
        Inherits CALNENIX.API.Core.IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerComment
        Function CreateNew() As ICustomerComment
        Overloads Function AddNew() As ICustomerComment
        Overloads Function Add(ByVal Item As ICustomerComment) As Integer
        Overloads Sub Remove(ByVal Item As ICustomerComment)
        Overloads Sub Fill(ByVal CustomerCommentId As Long)
    End Interface
End Namespace
