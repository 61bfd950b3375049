' Declares the typed collection of ICalmedorWebSearchproductView items, whose Shadows indexer
' replaces the base Item. Fill's three arguments line up by name with the view's ProductId,
' Category and Keyword members.
Option Strict Off
Imports CALNENIX.API.Core

Namespace WebInfo

    Public Interface ICalmedorWebSearchproductViewList
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICalmedorWebSearchproductView
        Function CreateNew() As ICalmedorWebSearchproductView
        Function AddNew() As ICalmedorWebSearchproductView
        Function Add(ByVal Item As ICalmedorWebSearchproductView) As Integer
        Sub Remove(ByVal Item As ICalmedorWebSearchproductView)
        Sub Fill(ByVal ProductId As Long, ByVal Category As String, ByVal Keyword As String)
    End Interface
End Namespace
