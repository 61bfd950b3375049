' Declares the typed collection contract for advertising media contacts, built on the shared
' business-object collection.
Imports System.Data.SqlClient
Imports CALNENIX.API.Core

Namespace AdvertisingInfo

	Public Interface IAdvertisingMediaContacts
		Inherits IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingMediaContact
		Function CreateNew() As IAdvertisingMediaContact
		Function AddNew() As IAdvertisingMediaContact
		Function Add(ByVal Item As IAdvertisingMediaContact) As Integer
		Sub Remove(ByVal Item As IAdvertisingMediaContact)
		''' <summary>
		''' Fill is keyed by a Long, the same type as each contact's MediaContactId.
		''' </summary>
		Sub Fill(ByVal MediaContactId As Long)
	End Interface

End Namespace
