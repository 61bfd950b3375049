' One contact for an advertisement, with a typed contact role, name, phone, fax, email and
' comments, plus read-only audit and concurrency fields.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AdvertisingInfo
    Public Interface IAdvertisementContact
        Inherits IBusinessObject

        Property AdvertisingAdvertisementContactId() As Long

        ''' <summary>
        ''' AdvertisementId ties the contact back to its parent IAdvertisement.
        ''' </summary>
        Property AdvertisementId() As Long

        Property ContactTypeCode() As ICode

        Property ContactTypeCodeString() As String

        Property ContactName() As String

        Property ContactPhone() As String

        Property ContactFax() As String

        Property ContactEmailAddress() As String

        Property ContactComments() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As DateTime

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As DateTime

        ReadOnly Property ConcurrencyId() As Long

    End Interface
End Namespace
