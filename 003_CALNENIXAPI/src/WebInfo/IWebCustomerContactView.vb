' Declares a get-only contact summary for one customer: name parts, the primary address, phone,
' fax and email with their location Strings, and five user-defined fields. IWebCustomerView
' exposes one of these through ContactInformation, so the same shape serves both as a standalone
' view and nested.
Namespace WebInfo

    Public Interface IWebCustomerContactView
        Inherits Core.IBusinessObject
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ''' <summary>
        ''' CustomerOrganizationId and CustomerOrganizationUnitId are declared without empty
        ''' parentheses, which VB treats the same as the () form.
        ''' </summary>
        ReadOnly Property CustomerOrganizationId As String
        ReadOnly Property CustomerOrganizationUnitId As String
        ReadOnly Property LabelName() As String
        ReadOnly Property NamePrefix() As String
        ReadOnly Property FirstName() As String
        ReadOnly Property MiddleName() As String
        ReadOnly Property LastName() As String
        ReadOnly Property LastFirstName() As String
        ReadOnly Property NameSuffix() As String
        ReadOnly Property PrimaryAddress() As String
        ReadOnly Property PrimaryAddressId() As String
        ReadOnly Property PrimaryPhoneAddress() As String
        ReadOnly Property PrimaryPhoneLocation() As String
        ReadOnly Property PrimaryFaxAddress() As String
        ReadOnly Property PrimaryFaxLocation() As String
        ReadOnly Property PrimaryEmailAddress() As String
        ReadOnly Property PrimaryEmailLocation() As String
        ReadOnly Property UserDefinedField1() As String
        ReadOnly Property UserDefinedField2() As String
        ReadOnly Property UserDefinedField3() As String
        ReadOnly Property UserDefinedField4() As String
        ReadOnly Property UserDefinedField5() As String
        ''' <summary>
        ''' HasPrimaryPhone, HasPrimaryFax and HasPrimaryEmail are Booleans separate from the
        ''' address Strings, so callers can branch on them instead of testing the Strings.
        ''' </summary>
        ReadOnly Property HasPrimaryPhone() As Boolean
        ReadOnly Property HasPrimaryFax() As Boolean
        ReadOnly Property HasPrimaryEmail() As Boolean
    End Interface

End Namespace
