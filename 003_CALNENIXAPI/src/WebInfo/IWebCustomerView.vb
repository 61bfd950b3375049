' Declares a get-only view of one customer: the key pair, organization, name parts and
' user-defined fields. Two nested objects hang off it. MembershipRenewals is a typed list of
' renewal orders, and ContactInformation is an IWebCustomerContactView that repeats the same key
' and name members.
Option Strict Off

Imports CALNENIX.API.Core

Namespace WebInfo

    ''' <summary>
    ''' IWebCustomerView Interface 
    ''' <para>Interface for WebCustomerView Business Object</para>
    ''' </summary>
    Public Interface IWebCustomerView
        Inherits Core.IBusinessObject
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property CustomerOrganizationId As String
        ReadOnly Property CustomerOrganizationUnitId As String
        ReadOnly Property LabelName() As String
        ReadOnly Property NamePrefix() As String
        ReadOnly Property FirstName() As String
        ReadOnly Property MiddleName() As String
        ReadOnly Property LastName() As String
        ReadOnly Property LastFirstName() As String
        ReadOnly Property NameSuffix() As String
        ReadOnly Property UserDefinedField1() As String
        ReadOnly Property UserDefinedField2() As String
        ReadOnly Property UserDefinedField3() As String
        ReadOnly Property UserDefinedField4() As String
        ReadOnly Property UserDefinedField5() As String
        ''' <summary>
        ''' MembershipRenewals returns a collection type rather than a single object, so callers
        ''' index or iterate it.
        ''' </summary>
        ReadOnly Property MembershipRenewals() As IWebMembershipRenewalOrderViewList
        ''' <summary>
        ''' ContactInformation is declared as the full IWebCustomerContactView, giving access to
        ''' phone, fax and email without a separate Fill call.
        ''' </summary>
        ReadOnly Property ContactInformation() As IWebCustomerContactView
    End Interface

End Namespace
