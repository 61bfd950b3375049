' Records one change to a customer address as before-and-after snapshots. Each New field has an
' Old counterpart covering address lines, city, state, postal code, mail stop, country, county,
' type and status codes, label, company, attention, personal line and job title. The entry is
' keyed by its own history id and also carries the customer's master/sub id and the customer
' address id. Get-only members expose audit stamps, related application events and formatted forms
' of both snapshots.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerAddressHistory
        Inherits IBusinessObject

        Property CustomerAddressHistoryId As Long
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property CustomerAddressId As Long
        Property AddressTypeCode As ICode
        Property AddressTypeCodeString As String
        ''' <summary>
        ''' The New block holds the values after the change; every member in it has a setter, so a
        ''' caller can fill the snapshot field by field.
        ''' </summary>
        Property NewAddress1 As String
        Property NewAddress2 As String
        Property NewAddress3 As String
        Property NewAddress4 As String
        Property NewCity As String
        Property NewState As String
        Property NewPostalCode As String
        Property NewMailStop As String
        Property NewCountryCode As String
        Property NewCountryDescription As String
        Property NewCounty As String
        Property NewAddressTypeCode As ICode
        Property NewAddressTypeCodeString As String
        Property NewAddressStatusCode As ICode
        Property NewAddressStatusCodeString As String
        Property NewAddressLabel As String
        Property NewLabelName As String
        Property NewCompanyName As String
        Property NewAttentionLine As String
        Property NewPersonalLine As String
        Property NewJobTitle As String
        ''' <summary>
        ''' The Old block mirrors the New block one field for one field, holding the values from
        ''' before the change.
        ''' </summary>
        Property OldAddress1 As String
        Property OldAddress2 As String
        Property OldAddress3 As String
        Property OldAddress4 As String
        Property OldCity As String
        Property OldState As String
        Property OldPostalCode As String
        Property OldMailStop As String
        Property OldCountryCode As String
        Property OldCountryDescription As String
        Property OldCounty As String
        Property OldAddressTypeCode As ICode
        Property OldAddressTypeCodeString As String
        Property OldAddressStatusCode As ICode
        Property OldAddressStatusCodeString As String
        Property OldAddressLabel As String
        Property OldLabelName As String
        Property OldCompanyName As String
        Property OldAttentionLine As String
        Property OldPesonalLine As String
        Property OldJobTitle As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long


        ''' <summary>
        ''' ApplicationEventDetails is typed from CALNENIX.API.ApplicationInfo, so this contract also
        ''' depends on that namespace.
        ''' </summary>
        ReadOnly Property ApplicationEventDetails As CALNENIX.API.ApplicationInfo.IApplicationEventDetails
        ''' <summary>
        ''' Both formatted addresses have no setter, so their text comes from the implementation
        ''' rather than from callers.
        ''' </summary>
        ReadOnly Property NewFormattedAddress As String
        ReadOnly Property OldFormattedAddress As String

        ''' <summary>
        ''' RevertAddressToOldAddress takes no arguments and returns a Boolean outcome.
        ''' </summary>
        Function RevertAddressToOldAddress() As Boolean

    End Interface

End Namespace
