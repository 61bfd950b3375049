' Declares the typed list contract for order advertising AR detail views, whose element properties
' are all read-only.
Imports CALNENIX.API.Core

Namespace OrderInfo
Public Interface IOrderAdvertisingARDetailViewList
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderAdvertisingARDetailView
    Function CreateNew() As IOrderAdvertisingARDetailView
    Function AddNew() As IOrderAdvertisingARDetailView
    Function Add(ByVal Item As IOrderAdvertisingARDetailView) As Integer
    Sub Remove(ByVal Item As IOrderAdvertisingARDetailView)


    ''' <summary>
    ''' OrderLineNumber is a Decimal, matching the type of the view's own OrderLineNumber.
    ''' </summary>
    Overloads Sub Fill(ByVal OrderNumber As string, ByVal OrderLineNumber As Decimal)
End Interface
End Namespace
