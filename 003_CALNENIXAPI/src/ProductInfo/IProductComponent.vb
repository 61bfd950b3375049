' Describes one component line of a product: the owning product, the included component product
' and its quantity, rate method, structure and code, and standing-order settings. Besides editable
' ids and codes, it exposes read-only links to the parent and component products and read-only
' validity checks. It also declares parameterless methods, MovePrioritySequenceUp and
' MovePrioritySequenceDown, next to the writable PrioritySeq.
Imports CALNENIX.API.Core

Namespace ProductInfo
Public Interface IProductComponent
    Inherits IBusinessObject
    Property ProductId As Long
    Property ComponentProductId As Long
    Property ComponentQuantity As Long
    Property ActiveFlag As Boolean
    Property RateMethodCode As Core.ICode
    Property RateMethodCodeString As String
    Property WaiveShippingFlag As Boolean
    Property StandingOrderStatusCode As Core.ICode
    Property StandingOrderStatusCodeString As String
    Property StandingOrderShipDate As Date
    Property OrderLinesToBeCreated As Long

    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long

    Property PrioritySeq As Long
    ReadOnly Property Subsystem As String
    ReadOnly Property Parent As IProduct
    ReadOnly Property IsComponentValid As Boolean
    Property ProductCode As String
    Property ParentProduct As String
    Property Description As String
    ReadOnly Property IsRateStructureValid As Boolean
    ReadOnly Property IsRateCodeValid As Boolean

    ''' <summary>
    ''' IsProductValidated can be set directly, unlike the read-only Is…Valid checks around it.
    ''' </summary>
    Property IsProductValidated As Boolean
    ReadOnly Property IsComponentValidForParent As Boolean
    Property RelatedProductComponentId As Long
    ReadOnly Property ComponentProduct As IProduct
    ReadOnly Property ComponentProductChooserView As IProductChooserView
    Property RateStructure As Core.ICode
    Property RateStructureString As String
    ReadOnly Property RateCodeList As Core.ICode
    Property RateCode As Core.ICode
    Property RateCodeString As String
    ReadOnly Property IsRateMethodCodeSpecific As Boolean


    ReadOnly Property RelatedComponentProductInfo As IProduct

    Sub MovePrioritySequenceUp()

    Sub MovePrioritySequenceDown()

End Interface
End Namespace
