' Defines the contract for a customer's APVendor record and its typed collection. Each record is
' scoped by the MasterCustomerId/SubCustomerId pair plus OrganizationId/OrganizationUnitId, and
' the collection's Fill takes exactly those four values in the same order.
Option Explicit On
Option Strict On

Namespace CustomerInfo

    Public Interface ICustomerAPVendor
        Inherits CALNENIX.API.Core.IBusinessObject

        Property MasterCustomerId As String
        Property SubCustomerId As Integer

        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property VendorNumber() As String
        Property VendorSiteId() As Long

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As System.DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As System.DateTime
        ReadOnly Property ConcurrencyId() As Long

    End Interface

    Public Interface ICustomerAPVendors
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        ''' <summary>
        ''' Shadows hides the base collection's Item so indexed access yields ICustomerAPVendor
        ''' directly; under Option Strict On, reading through the base type would need an explicit
        ''' cast.
        ''' </summary>
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAPVendor

        Function CreateNew() As ICustomerAPVendor
        Function AddNew() As ICustomerAPVendor
        Function Add(ByVal Item As ICustomerAPVendor) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerAPVendor)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)

    End Interface

End Namespace
