' Declares a get-only view of a customer's product purchase: contact and address data, company and
' job title, order date and product short name. CountryCode and CountryCodeString are the only
' writable members.
Imports System

Namespace WebInfo

    Public Interface IWebCustomerProductInfoView
        Inherits Core.IBusinessObject
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property LabelName() As String
        ReadOnly Property SearchName() As String
        ReadOnly Property PrimaryPhone() As String
        ReadOnly Property PrimaryFax() As String
        ReadOnly Property PrimaryEmailAddress() As String
        ReadOnly Property AllowEmailFlag() As Boolean
        ReadOnly Property PublishPrimaryEmailFlag() As Boolean
        ReadOnly Property CompanyName() As String
        ReadOnly Property JobTitle() As String
        ReadOnly Property Address1() As String
        ReadOnly Property Address2() As String
        ReadOnly Property Address3() As String
        ReadOnly Property Address4() As String
        ReadOnly Property City() As String
        ReadOnly Property State() As String
        ReadOnly Property PostalCode() As String
        ReadOnly Property FormattedAddress() As String
        ReadOnly Property OrderDate() As Date
        ReadOnly Property ShortName() As String
        ''' <summary>
        ''' The ICode country and its String twin are separate writable members, so each must be
        ''' assigned on its own.
        ''' </summary>
        Property CountryCode() As Core.ICode
        Property CountryCodeString() As String

    End Interface

End Namespace
