' Declares the collection contract for customer volunteer records. It has an indexer, CreateNew,
' AddNew, Add, Remove, and a Fill taking organization, unit, master customer and sub customer
' identifiers. These are the same four typed keys the volunteer record types here carry as foreign
' keys.
Imports System
Imports CALNENIX.API.Core

Namespace CustomerInfo
	Partial Public Interface ICustomerVolunteers
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As ICustomerVolunteer
        Function CreateNew() As ICustomerVolunteer
        Function AddNew() As ICustomerVolunteer
        Function Add(Item As ICustomerVolunteer) As Integer
        Sub Remove(Item As ICustomerVolunteer)
        Sub Fill(OrganizationId As String, OrganizationUnitId As String, MasterCustomerId As String, SubCustomerId As Integer)
#End Region

    End Interface
End Namespace
