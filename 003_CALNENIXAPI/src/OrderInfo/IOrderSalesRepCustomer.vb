' Declares one order sales-rep customer record. It carries a Long id, organization and unit keys,
' and a customer given by a String MasterCustomerId plus an Integer SubCustomerId. Its class,
' status and subsystem codes are each declared twice, once as an ICode and once as a String
' property with the same stem.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderSalesRepCustomer
        Inherits IBusinessObject

        Property OrderSalesRepCustomerId() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property SalesRepClassCode() As ICode
        Property SalesRepClassCodeString() As String
        Property SalesRepStatusCode() As ICode
        Property SalesRepStatusCodeString() As String
        Property SalesRepStatusDate() As Date
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' DetailSalesReps and SalesRepCustomer, an ICustomer from the CustomerInfo namespace, are
        ''' read-only, so callers can read them but not replace them.
        ''' </summary>
        ReadOnly Property DetailSalesReps() As IOrderDetailSalesReps
        ReadOnly Property SalesRepCustomer() As CALNENIX.API.CustomerInfo.ICustomer
        Property Subsystem() As ICode
        Property SubsystemString() As String

    End Interface
End Namespace
