' Typed collection of ICustomerFormattedAddressView rows. Item shadows the base indexer so that it
' returns the view type. Fill loads rows by the owner's master id, the owner's sub id and the
' address id, each passed with the same type as the matching property of the view.
Imports CALNENIX.API.Core

Namespace CustomerInfo

	Public Interface ICustomerFormattedAddressViewList
		Inherits IBusinessObjectCollection

#Region "Properties"

		Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerFormattedAddressView

#End Region

#Region "Methods"

        Overloads Function CreateNew() As ICustomerFormattedAddressView
        Overloads Function AddNew() As ICustomerFormattedAddressView
        Function Add(ByVal Item As ICustomerFormattedAddressView) As Integer
		Overloads Sub Remove(ByVal Item As ICustomerFormattedAddressView)

		Overloads Sub Fill(ByVal AddressValidationOwnerMasterCustomer As String, ByVal AddressValidationOwnerSubCustomer As String, ByVal CustomerAddressId As Long)

#End Region

	End Interface

End Namespace
