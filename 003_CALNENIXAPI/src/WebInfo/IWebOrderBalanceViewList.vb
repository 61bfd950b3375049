' Typed collection of IWebOrderBalanceView entries on IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebOrderBalanceViewList
	Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebOrderBalanceView
    Function CreateNew() As IWebOrderBalanceView
    Function AddNew() As IWebOrderBalanceView
    Function Add(ByVal Item As IWebOrderBalanceView) As Integer
    Sub Remove(ByVal Item As IWebOrderBalanceView)
    ''' <summary>
    ''' Shadows any inherited Fill; this load takes seven values: the line keys, the ship customer
    ''' pair and the two base amounts as Strings, in the same types the view exposes.
    ''' </summary>
    Shadows Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal, ByVal ProductId As Long, _
        ShipMasterCustomerId As String, ShipSubCustomerId As Integer, BaseBalanceAmount As String, BaseDeferredAmount As String)
#End Region

End Interface

End Namespace
