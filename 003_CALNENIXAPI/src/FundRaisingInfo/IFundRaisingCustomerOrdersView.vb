' Read-only view row keyed by organization, unit, campaign and ship-to customer, with a record
' type. FundRaisingTotalAmount comes back as a String, so numeric use needs a conversion.
Option Strict Off
Imports System
Namespace FundRaisingInfo
  Public Interface IFundRaisingCustomerOrdersView
    Inherits CALNENIX.API.Core.IBusinessObject

    '*****************************************
		'Data Properties
		'*****************************************
    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property Campaign() As String
    ReadOnly Property ShipMasterCustomerId() As String
    ReadOnly Property ShipSubCustomerId() As Integer
    ReadOnly Property RecordType() As String
    ReadOnly Property FundRaisingTotalAmount() As String


  End Interface
End Namespace
