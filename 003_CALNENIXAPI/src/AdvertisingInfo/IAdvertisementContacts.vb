' Typed collection of IAdvertisementContact items, exposed by IAdvertisement as Contacts.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AdvertisingInfo
    Public Interface IAdvertisementContacts
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisementContact

        Function CreateNew() As IAdvertisementContact

        Function AddNew() As IAdvertisementContact

        Function Add(ByVal Item As IAdvertisementContact) As Integer

        Sub Remove(ByVal Item As IAdvertisementContact)

        ''' <summary>
        ''' Fill takes the contact's own id, not the parent advertisement id.
        ''' </summary>
        Overloads Sub Fill(ByVal AdvertisingAdvertisementContactId As Long)

    End Interface
End Namespace
