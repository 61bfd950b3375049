' A facility search row holding the facility key and search name, city, state, country, a Boolean
' Status and the contact customer, along with a collection type for such rows.
' ICustomerFacility.CustomerFacilitySearchView returns that collection, and its Fill takes the
' facility's master and sub customer.
Namespace CustomerInfo

Public Interface ICustomerFacilitySearchView
  Inherits CALNENIX.API.Core.IBusinessObject

  ReadOnly Property FacilityMasterCustomer() As String
  ReadOnly Property FacilitySubCustomer() As Int32
  ReadOnly Property FacilitySearchName() As String
  ReadOnly Property City() As String
  ReadOnly Property Status() As Boolean
  ReadOnly Property ContactSearchName() As String
  ReadOnly Property ContactMasterCustomer() As String
  ReadOnly Property ContactSubCustomer() As Int32
  ''' <summary>
  ''' Country, the facility label name, the contact last-first name and State can be set. The key,
  ''' city, status and contact fields above are getter-only.
  ''' </summary>
  Property Country() As Core.ICode
  Property CountryString() As String
  Property FacilityLabelName() As String
  Property ContactLastFirstName() As String
  Property State() As String
End Interface

Public Interface ICustomerFacilitySearchViewList
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerFacilitySearchView
  Function CreateNew() As ICustomerFacilitySearchView
  Function AddNew() As ICustomerFacilitySearchView
  Function Add(ByVal Item As ICustomerFacilitySearchView) As Int32
  Sub Remove(ByVal Item As ICustomerFacilitySearchView)
  Sub Fill(ByVal FacilityMasterCustomer As String, ByVal FacilitySubCustomer As Int32)

End Interface

End Namespace
