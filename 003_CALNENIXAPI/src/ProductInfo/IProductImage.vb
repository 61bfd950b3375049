' Links a product to an application resource by ResourceId, with an image type code, a display
' order and read-only audit values. Read-only ResourceInfo, FileName and ToolTip members sit
' alongside.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo

Namespace ProductInfo
Public Interface IProductImage
    Inherits IBusinessObject

    Property ProductId As Long

    Property ResourceId As Long
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property ResourceInfo As IApplicationResource
    ReadOnly Property FileName As String
    ''' <summary>
    ''' Get value for this product image.
    ''' </summary>
    ''' <value></value>
    ReadOnly Property ToolTip As String
    Property ProductImageTypeCode As Core.ICode
    Property ProductImageTypeCodeString As String
    Property DisplayOrder As Integer
End Interface
End Namespace
