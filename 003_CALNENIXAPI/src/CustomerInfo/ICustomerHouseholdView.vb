' Declares a read-only row that links a customer to a household: the customer's ids, role code and
' date range in it, the household id, name and class code, and the ICustomer.
' MKT800EmailMessageCode is the only settable member.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerHouseholdView
        Inherits IBusinessObject

        ReadOnly Property MasterCustomerId As String
        ReadOnly Property SubCustomerId As Integer
        ReadOnly Property BeginDate As Date
        ReadOnly Property EndDate As Date
        ReadOnly Property HouseholdRoleCode As ICode
        ReadOnly Property HouseholdRoleCodeString As String
        ReadOnly Property CustomerHouseholdId As String
        ReadOnly Property HouseholdName As String
        ReadOnly Property HouseholdClassCode As ICode
        ReadOnly Property HouseholdClassCodeString As String
        ReadOnly Property CustomerInfo As ICustomer

        Property MKT800EmailMessageCode As String
        ReadOnly Property HouseholdOnlyFlag As Boolean
    End Interface
End Namespace
