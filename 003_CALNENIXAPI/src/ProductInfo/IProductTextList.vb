' Typed list of IProductText items, filled by text id and language, with CreateText and RemoveText
' helpers that work by text, type, language and id.
Namespace ProductInfo
''' <summary>
''' Interface for the ProductText Business Object list.
''' </summary>
Public Interface IProductTextList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductText

    Function CreateNew() As IProductText

    Function AddNew() As IProductText

    Function Add(ByVal Item As IProductText) As Integer

    Shadows Sub Remove(ByVal Item As IProductText)

    Sub Fill(ByVal ProductTextId As Long, ByVal Language As String)

    ''' <summary>
    ''' With no language given, CreateText(text, type) binds here. TextId is passed as 0 when it is
    ''' omitted.
    ''' </summary>
    Function CreateText(ByVal Text As String, ByVal TextType As String, Optional ByVal TextId As Long = 0) As IProductText

    Function CreateText(ByVal Text As String, ByVal TextType As String, ByVal Language As String, Optional ByVal TextId As Long = 0) As IProductText

    Function RemoveText(ByVal TextId As Long) As Boolean

    ''' <summary>
    ''' A leading Long RelatedProductId sets these two apart: CreateText(42L, text, type) binds
    ''' here, while three Strings bind to the Language overload above.
    ''' </summary>
    Function CreateText(ByVal RelatedProductId As Long, ByVal Text As String, ByVal TextType As String, Optional ByVal TextId As Long = 0) As IProductText

    Function CreateText(ByVal RelatedProductId As Long, ByVal Text As String, ByVal TextType As String, ByVal Language As String, Optional ByVal TextId As Long = 0) As IProductText

End Interface
End Namespace
