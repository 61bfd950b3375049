' One change to a customer communication entry. It is stored as New and Old copies of the phone
' parts, formatted address, primary, active and publish flags, comments and country code. The
' entry carries only AddedBy and AddedOn, with no change stamps or concurrency id.
' RevertToOldCommunication reports its outcome as a Boolean.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo

Namespace CustomerInfo

    Public Interface ICustomerCommunicationHistory
        Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties"

#Region " From tt_c_cust_communicationns_history table"

        Property CustomerCommHistoryId() As Long
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        ''' <summary>
        ''' The type code appears once, not as an Old/New pair. Location, by contrast, has
        ''' CommLocationCode for the new side and OldLocationCode for the old one.
        ''' </summary>
        Property CommTypeCode() As CALNENIX.API.Core.ICode
        Property CommTypeCodeString() As String
        Property CommLocationCode() As CALNENIX.API.Core.ICode
        Property CommLocationCodeString() As String
        Property NewPhoneCountryCode() As String
        Property NewPhoneAreaCode() As String
        Property NewPhoneNumber() As String
        Property NewPhoneExtension() As String
        Property NewFormattedPhoneAddress() As String
        Property NewPrimaryFlag() As Boolean
        Property NewActiveFlag() As Boolean
        Property NewComments() As String
        Property NewPublishFlag() As Boolean
        Property NewCountryCode() As String
        Property OldLocationCode() As CALNENIX.API.Core.ICode
        Property OldLocationCodeString() As String
        Property OldPhoneCountryCode() As String
        Property OldPhoneAreaCode() As String
        Property OldPhoneNumber() As String
        Property OldPhoneExtension() As String
        Property OldFormattedPhoneAddress() As String
        Property OldPrimaryFlag() As Boolean
        Property OldActiveFlag() As Boolean
        Property OldComments() As String
        Property OldPublishFlag() As Boolean
        Property OldCountryCode() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date

#End Region

        ''' <summary>
        ''' The do-not-call values are read-only, unlike the settable Old/New pairs above.
        ''' </summary>
        ReadOnly Property NewDoNotCallFlag() As Boolean
        ReadOnly Property OldDoNotCallFlag() As Boolean
        ReadOnly Property NewDoNotCallDate() As Date
        ReadOnly Property OldDoNotCallDate() As Date

        Function RevertToOldCommunication() As Boolean

#End Region

    End Interface

End Namespace
