' One customer communication entry, classified by type and location ICode values with String
' twins. It holds a phone number split into country, area, number and extension, alongside
' formatted, search and input forms. The entry also carries flags for primary, active, publish and
' do-not-call. It links to its ICustomer, its country and its change history, and declares checks
' for duplicates and phone format.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.Cache
Imports CALNENIX.API.Validation

Namespace CustomerInfo

    Public Interface ICustomerCommunication
        Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties"

#Region " From tt_a_cust_communications table"

        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property CommTypeCode() As CALNENIX.API.Core.ICode
        Property CommTypeCodeString() As String
        Property CommLocationCode() As CALNENIX.API.Core.ICode
        Property CommLocationCodeString() As String
        Property PrimaryFlag() As Boolean
        Property ActiveFlag() As Boolean
        Property FormattedPhoneAddress() As String
        Property PhoneCountryCode() As String
        Property PhoneAreaCode() As String
        Property PhoneNumber() As String
        Property PhoneExtension() As String
        Property Comments() As String
        Property SearchPhoneAddress() As String
        Property CountryCode() As String
        Property PublishFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' Change history for this entry. Each ICustomerCommunicationHistory holds old and new
        ''' copies of these same phone, flag and comment fields.
        ''' </summary>
        ReadOnly Property CommHistories() As ICustomerCommunicationHistories
        ReadOnly Property IsPhoneRecord() As Boolean
        ReadOnly Property IsWebRecord() As Boolean
        ReadOnly Property CountryInfo() As IApplicationCountry
        Property InputPhoneNumber() As String
        Property DoNotCallFlag() As Boolean
        Property DoNotCallDate() As Date
        ''' <summary>
        ''' Read-only String form of DoNotCallDate. Only the Date property above can be set.
        ''' </summary>
        ReadOnly Property DoNotCallDateString() As String
        Property IsCommunicationValidated As Boolean
        ReadOnly Property OutlookCode() As String
        Property UseForDigitalSubscriptionFlag As Boolean
        ReadOnly Property CommTypeCodeInfo() As IApplicationCode
        Property WebMobileDirectory() As Boolean
        ReadOnly Property CustomerInfo() As ICustomer
        Property WebUserIdChanged() As Boolean
        ''' <summary>
        ''' GetPhoneStructureMask returns the mask as a String. IsPhoneFormatValid takes a field
        ''' name with its value, so any phone field can be checked through the same call.
        ''' </summary>
        Function GetPhoneStructureMask() As String
        Function IsRecordDuplicate() As Boolean
        Function IsPhoneFormatValid(ByVal PhoneFieldName As String, ByVal FieldValue As String) As Boolean
#End Region

#End Region

    End Interface

End Namespace
