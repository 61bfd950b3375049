' Declares a place where procured items are held, scoped by organization and unit, with a name and
' default and active flags. It has three customer links, subgroup, contact and location, each as a
' master/sub id pair with a read-only ICustomer beside it. Details lists procurement detail rows,
' Transactions returns a history collection, and LocationViewInfo returns the flattened view with
' names.
Namespace FundRaisingInfo
Public Interface IFundRaisingProcurementLocation
    Inherits CALNENIX.API.Core.IBusinessObject

    Property FundRaisingProcurementLocationId() As Long
    Property LocationName() As String
    Property SubgroupMasterCustomerId() As String
    Property SubgroupSubCustomerId() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property Details() As IFundRaisingProcurementDetails
    Property ContactMasterCustomerId() As String
    Property ContactSubCustomerId() As Integer
    ReadOnly Property ContactCustomer() As CALNENIX.API.CustomerInfo.ICustomer
    Property LocationMasterCustomerId() As String
    Property LocationSubCustomerId() As Integer
    ReadOnly Property LocationCustomer() As CALNENIX.API.CustomerInfo.ICustomer
    ReadOnly Property SubgroupCustomer() As CALNENIX.API.CustomerInfo.ICustomer
    ReadOnly Property Transactions() As IFundRaisingProcurementHistories
    Property DefaultFlag() As Boolean
    ReadOnly Property LocationViewInfo() As IFundRaisingProcurementLocationView
    Property ActiveFlag() As Boolean
    Property OrganizationId() As String
    Property OrganizationUnitId() As String

End Interface
End Namespace
