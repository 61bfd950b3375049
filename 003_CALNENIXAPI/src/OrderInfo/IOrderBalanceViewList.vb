' Declares the typed list contract for order balance views, with access by integer position plus
' the usual create, add and remove members.
Imports CALNENIX.API.Core

Namespace OrderInfo
''' <summary>
''' General interface for the Order Balance View List
''' </summary>
Public Interface IOrderBalanceViewList
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderBalanceView
    Function CreateNew() As IOrderBalanceView
    Function AddNew() As IOrderBalanceView
    Function Add(ByVal Item As IOrderBalanceView) As Integer
    Sub Remove(ByVal Item As IOrderBalanceView)

    ''' <summary>
    ''' Fill uses six keys: organization, unit, order number, an Integer line number, and the
    ''' ship-to master and sub customer pair.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As string, ByVal OrderNumber As String, ByVal OrderLineNumber As Integer, ByVal ShipMasterCustomerId As String, ByVal ShipSubCustomerId As Integer)
End Interface
End Namespace
