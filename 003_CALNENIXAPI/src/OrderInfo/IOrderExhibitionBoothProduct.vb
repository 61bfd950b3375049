' Describes one product listed for an exhibition booth order line. It holds a category code and
' subcode, each as an ICode and a string, plus brand name and directory description, with
' read-only audit and concurrency fields.
Imports CALNENIX.API.Core

Namespace OrderInfo

Public Interface IOrderExhibitionBoothProduct
    Inherits IBusinessObject

    Property OrderExhibitionBoothProductId As Long
    Property OrderNumber As String
    Property OrderLineNumber As Integer
    Property CustomerProductId As Long
    Property ProductCategoryCode As ICode
    Property ProductCategoryCodeString As String
    Property ProductCategorySubcode As ICode
    Property ProductCategorySubcodeString As String
    Property ProductBrandName As String
    Property DirectoryDescription As String
   
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Long

End Interface
End Namespace
