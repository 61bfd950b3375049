' Declares the search-result shape of a product: identifiers, names, type and class codes,
' availability date, and one category and keyword. Every member is get-only except CategoryList
' and KeywordList, so an implementer must support setting those two Strings.
Imports System

Namespace WebInfo

    Public Interface ICalmedorWebSearchproductView
        Inherits Core.IBusinessObject
        ReadOnly Property ProductId() As Long
        ReadOnly Property ProductCode() As String
        ReadOnly Property ParentProduct() As String
        ReadOnly Property Subsystem() As String
        ReadOnly Property ProductClassCode() As Core.ICode
        ReadOnly Property ProductClassCodeString() As String
        ReadOnly Property ProductTypeCode() As Core.ICode
        ReadOnly Property ProductTypeCodeString() As String
        ReadOnly Property ShortName() As String
        ReadOnly Property LongName() As String
        ReadOnly Property AvailableDate() As Date
        ReadOnly Property WebShortDescription() As String
        ReadOnly Property LanguageShort() As String
        ''' <summary>
        ''' Category comes as an ICode with a String twin, while Keyword is only a String.
        ''' </summary>
        ReadOnly Property Category() As Core.ICode
        ReadOnly Property CategoryString() As String
        ReadOnly Property Keyword() As String
        Property CategoryList() As String
        Property KeywordList() As String
    End Interface
End Namespace
