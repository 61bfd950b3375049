' Declares a typed list of customers attached to an event and the link record. The record names a
' master and sub customer plus the organization, unit, subsystem and event code. It reaches the
' full customer through the read-only CustomerInfo.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    Public Interface IApplicationEventCustomers
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Int32) As IApplicationEventCustomer
        Overloads Function CreateNew() As IApplicationEventCustomer
        Shadows Function AddNew() As IApplicationEventCustomer
        Function Add(ByVal Item As IApplicationEventCustomer) As Integer

        Overloads Sub Remove(ByVal Item As IApplicationEventCustomer)
        ''' <summary>
        ''' Fill takes all six key parts, and SubCustomerId is the only Integer among them.
        ''' </summary>
        Overloads Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Subsystem As String, ByVal EventCode As String)
    End Interface


    Public Interface IApplicationEventCustomer
        Inherits IBusinessObject

        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property Subsystem() As String
        Property EventCode() As Core.ICode
        Property EventCodeString() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime

        ReadOnly Property CustomerInfo() As CustomerInfo.ICustomer

    End Interface

End Namespace
