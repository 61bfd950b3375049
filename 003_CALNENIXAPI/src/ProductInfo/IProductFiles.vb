' Typed collection of IProductFile; Fill takes the product id, the file type code as a String and
' the file spec, which match ProductId, FileTypeCodeString and FileSpec on each item.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductFiles
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductFile

    Function CreateNew() As IProductFile
    Function AddNew() As IProductFile
    Function Add(ByVal Item As IProductFile) As Integer

    Sub Remove(ByVal Item As IProductFile)

    Sub Fill(ByVal ProductId As Long, ByVal FileTypeCode As String, ByVal FileSpec As String)
End Interface
End Namespace
