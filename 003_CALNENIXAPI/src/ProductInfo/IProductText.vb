' Declares one piece of product text: its ids, text type and language (each an ICode with a String
' twin), the text, a related product id and read-only audit fields. It refers back to IProduct and
' to IProductWebControl, whose WebShortText and WebLongText return this type, so the two contracts
' depend on each other.
Namespace ProductInfo
''' <summary>
''' Interface for the ProductText Business Object.
''' </summary>
Public Interface IProductText
    Inherits CALNENIX.API.Core.IBusinessObject

    Property ProductTextId() As Int64

    Property ProductId() As Int64

    Property TextTypeCode() As CALNENIX.API.Core.ICode

    Property TextTypeCodeString() As String

    Property Text() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Int64

    Property Language() As CALNENIX.API.Core.ICode

    Property LanguageString() As String

    ReadOnly Property Product() As IProduct
    ReadOnly Property WebControlInfo As IProductWebControl

    Property RelatedProductId As Long

End Interface
End Namespace
