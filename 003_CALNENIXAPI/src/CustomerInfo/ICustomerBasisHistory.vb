' Holds one dated basis value for a customer within an organization. It is identified by category
' code and start date, runs until an end date, and carries a basis type code, basis date and
' Decimal value. Both codes are given as ICode and String.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerBasisHistory
        Inherits IBusinessObject

        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property BasisCategoryCode As ICode
        Property BasisCategoryCodeString As String
        Property StartDate As Date
        Property OrganizationId As String
        Property EndDate As Date
        Property BasisTypeCode As ICode
        Property BasisTypeCodeString As String
        Property BasisDate As Date
        Property BasisValue As Decimal


        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

    End Interface

End Namespace
