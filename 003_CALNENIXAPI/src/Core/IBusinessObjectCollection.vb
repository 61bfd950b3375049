Imports System.ComponentModel
Imports CALNENIX.Enumerations

Namespace Core

    ''' <summary>
    ''' A collection of business objects filled from one table through its schema and filter.
    ''' </summary>
    Public Interface IBusinessObjectCollection
        Inherits IEnumerable

        ReadOnly Property Count() As Integer
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IBusinessObject
        ReadOnly Property ValidationIssues() As Validation.IIssuesCollection
        ReadOnly Property Filter() As IFilter
        ReadOnly Property SearchObject() As ISearchObject
        Property FillMode() As CollectionFillModeEnum

        ''' <summary>
        ''' Replaces the items with the rows that match the filter.
        ''' </summary>
        Sub Fill()
        ''' <summary>
        ''' Append keeps the items already loaded; without Force a collection already filled with the
        ''' same query is left as it is; RaiseReset raises AfterCollectionReset once the items are cleared.
        ''' </summary>
        Sub Fill(ByVal Append As Boolean, ByVal Force As Boolean, ByVal RaiseReset As Boolean)
        Sub Sort(ByVal PropertyName As String, Optional ByVal Direction As ListSortDirection = ListSortDirection.Ascending)
        Function FindObject(ByVal PropertyName As String, ByVal Value As Object) As IBusinessObject

    End Interface

End Namespace
