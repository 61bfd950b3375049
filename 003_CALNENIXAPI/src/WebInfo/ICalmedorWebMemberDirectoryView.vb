' Declares a member directory row and its list. A row carries a customer's name, job title,
' contact details, address parts, member group and country. It links to customer and membership
' group collections. The list is filled by master customer id, sub customer id and member group.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MembershipInfo

Namespace WebInfo
    Public Interface ICalmedorWebMemberDirectoryView
        Inherits IBusinessObject

        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property FirstName() As String
        ReadOnly Property LastName() As String
        ReadOnly Property MiddleName() As String
        ReadOnly Property PrimaryJobTitle() As String
        ReadOnly Property PrimaryPhone() As String
        ReadOnly Property PrimaryFax() As String
        ReadOnly Property PrimaryEmailAddress() As String
        ReadOnly Property PrimaryUrl() As String
        ReadOnly Property City() As String
        ReadOnly Property State() As String
        ReadOnly Property PostalCode() As String
        ReadOnly Property AddressLabel() As String
        ReadOnly Property MemberGroup() As String
        ReadOnly Property Description() As String
        ''' <summary>
        ''' Country is an ICode with a separate string form, like the coded fields elsewhere in
        ''' these interfaces.
        ''' </summary>
        ReadOnly Property Country() As ICode
        ReadOnly Property CountryString() As String
        ''' <summary>
        ''' PostalCodeTrim, Distance and CompanyName are the only members with setters; every other
        ''' row field is read-only.
        ''' </summary>
        Property PostalCodeTrim() As String
        Property Distance() As Decimal
        Property CompanyName() As String

#Region " CSLA Objects "
        ''' <summary>
        ''' Both properties return collections, ICustomers and IMembershipGroups, rather than a
        ''' single customer or group.
        ''' </summary>
        ReadOnly Property CustomerInfo() As ICustomers
        ReadOnly Property MembershipGroupInfo() As IMembershipGroups

#End Region

    End Interface

    Public Interface ICalmedorWebMemberDirectoryViewList
        Inherits IBusinessObjectCollection

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ICalmedorWebMemberDirectoryView

        Overloads Function CreateNew() As ICalmedorWebMemberDirectoryView

        Overloads Function AddNew() As ICalmedorWebMemberDirectoryView

        Overloads Function Add(ByVal Item As ICalmedorWebMemberDirectoryView) As Integer

        Overloads Sub Remove(ByVal Item As ICalmedorWebMemberDirectoryView)

        ''' <summary>
        ''' Fill takes the customer id pair and a member group string.
        ''' </summary>
        Overloads Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal MemberGroup As String)

    End Interface

End Namespace
