Option Strict Off
Imports CALNENIX.API.Core

Namespace WebInfo

    ''' <summary>
    ''' ICalmedorWebProductViewList interface
    ''' </summary>
    Public Interface ICalmedorWebProductViewList
        Inherits IBusinessObjectCollection
        ''' <summary>
        ''' Shadows hides the base collection's Item. The typed indexer applies only through an
        ''' ICalmedorWebProductViewList reference.
        ''' </summary>
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICalmedorWebProductView
        Function CreateNew() As ICalmedorWebProductView
        Function AddNew() As ICalmedorWebProductView
        Function Add(ByVal Item As ICalmedorWebProductView) As Integer
        Sub Remove(ByVal Item As ICalmedorWebProductView)
        Sub Fill(ByVal ProductId As Long)

        ''' <summary>
        ''' Each filter returns the same list type, so one filter's result can be passed through
        ''' another.
        ''' </summary>
        Function GetPromotionalProducts() As ICalmedorWebProductViewList

        Function GetFeaturedProducts() As ICalmedorWebProductViewList

        Function GetFeaturedAndPromotionalProducts() As ICalmedorWebProductViewList
    End Interface

End Namespace
