' Typed collection of IFundRaisingCustomerOrdersView rows with Shadows members for typed access.
' Fill takes organization, unit, ship master and sub customer ids and a campaign, the same keys
' each view row exposes.
Option Strict Off
Imports System
Imports CALNENIX.API.Core


Namespace FundRaisingInfo
Public Interface IFundRaisingCustomerOrdersViewList
    Inherits IBusinessObjectCollection

    Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingCustomerOrdersView
    Shadows Function AddNew() As IFundRaisingCustomerOrdersView
    Shadows Function CreateNew() As IFundRaisingCustomerOrdersView
    Shadows Function Add(ByVal Item As IFundRaisingCustomerOrdersView) As Integer
    Shadows Sub Remove(ByVal Item As IFundRaisingCustomerOrdersView)
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ShipMasterCustomerId As String, ByVal ShipSubCustomerId As Integer, ByVal Campaign As String)

  End Interface
End Namespace
