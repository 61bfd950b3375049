' Typed collection of IProductDirectory; Fill takes a single ProductDirectoryId, the Long id that
' each item exposes.
Imports CALNENIX.API.Core

Namespace ProductInfo
Public Interface IProductDirectories
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductDirectory

    Function CreateNew() As IProductDirectory
    Function AddNew() As IProductDirectory
    Function Add(ByVal Item As IProductDirectory) As Integer

    Sub Remove(ByVal Item As IProductDirectory)

    Sub Fill(ByVal ProductDirectoryId As Long)
End Interface
End Namespace
