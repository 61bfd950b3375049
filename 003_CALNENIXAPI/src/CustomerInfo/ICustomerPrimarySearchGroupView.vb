' Declares a read-only view of a customer within a primary search group. It holds keys, search and
' label names, class and status codes, and primary phone, fax, email and web address. It also
' holds city, state, postal code, country, address id and the customer's communications.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerPrimarySearchGroupView
        Inherits IBusinessObject

        ' Properties
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property SearchName() As String
        ReadOnly Property LabelName() As String
        ReadOnly Property LastName() As String
        ReadOnly Property LastFirstName() As String
        ReadOnly Property CustomerClassCode() As ICode
        ReadOnly Property CustomerClassCodeString() As String
        ReadOnly Property CustomerStatusCode() As ICode
        ReadOnly Property CustomerStatusCodeString() As String
        ReadOnly Property PrimaryPhone() As String
        ReadOnly Property PrimaryFax() As String
        ReadOnly Property PrimaryEmailAddress() As String
        ReadOnly Property PrimaryUrl() As String
        ReadOnly Property PrimarySearchGroup() As String
        ReadOnly Property City() As String
        ReadOnly Property State() As String
        ReadOnly Property PostalCode() As String
        ReadOnly Property CustomerAddressId() As Long
        ''' <summary>
        ''' Communications returns an ICustomerCommunications object rather than a flat field.
        ''' </summary>
        ReadOnly Property Communications() As ICustomerCommunications
        ''' <summary>
        ''' CountryCode here is an ICode with a String twin, while ICustomerPrimaryInfoView declares
        ''' CountryCode as a plain String.
        ''' </summary>
        ReadOnly Property CountryCode() As ICode
        ReadOnly Property CountryCodeString() As String

    End Interface
End Namespace
