' Declares one address record of an organization unit: its key, a main block of address lines,
' city, state, postal code, phones, faxes and emails, and a parallel Pay block. It adds
' ICode/String country code pairs, read-only audit fields and two Booleans marking the record's
' role. The IApplicationOrganizationUnitAddresses collection hands out and accepts this type.
Imports CALNENIX.API.Core
Namespace ApplicationInfo
    '************************************************************************************************
    Public Interface IApplicationOrganizationUnitAddress
        Inherits IBusinessObject

        '*****************************************************
        'Primary Key Properties

        Property OrganizationUnitId() As String

        ''' <summary>
        ''' The key here lists OrganizationUnitId before OrganizationId, while the collection's Fill
        ''' takes OrganizationId first. Both are Strings, so mind the order.
        ''' </summary>
        Property OrganizationId() As String

        ''' <summary>
        ''' LabelName is declared with the key properties, which lets one unit hold several
        ''' addresses told apart by label.
        ''' </summary>
        Property LabelName() As String

        '*****************************************************
        Property Address1() As String
        Property Address2() As String
        Property Address3() As String
        Property Address4() As String
        Property City() As String
        Property State() As String
        Property PostalCode() As String
        Property Phone1() As String
        Property Phone2() As String
        Property Fax1() As String
        Property Fax2() As String
        Property Email1() As String
        Property Email2() As String
        ''' <summary>
        ''' Each main address field has a Pay counterpart; PayEmail1 and PayEmail2 come later, after
        ''' the audit fields.
        ''' </summary>
        Property PayLabelName() As String
        Property PayAddress1() As String
        Property PayAddress2() As String
        Property PayAddress3() As String
        Property PayAddress4() As String
        Property PayCity() As String
        Property PayState() As String
        Property PayPostalCode() As String
        Property PayPhone1() As String
        Property PayPhone2() As String
        Property PayFax1() As String
        Property PayFax2() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property PayEmail1() As String

        Property PayEmail2() As String

        Property CountryCode() As ICode

        Property CountryCodeString() As String

        Property PayCountryCode() As ICode

        Property PayCountryCodeString() As String

        ''' <summary>
        ''' IsMailingAddress and IsPaymentAddress are separate Booleans, so one record can be both,
        ''' either or neither.
        ''' </summary>
        Property IsMailingAddress() As Boolean

        Property IsPaymentAddress() As Boolean

    End Interface

End Namespace
