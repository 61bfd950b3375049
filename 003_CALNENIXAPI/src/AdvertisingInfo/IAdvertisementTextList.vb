' Typed collection of IAdvertisementText items whose Fill takes the advertisement id, the only id
' the text object carries.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AdvertisingInfo
    Public Interface IAdvertisementTextList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisementText

        Function CreateNew() As IAdvertisementText

        Function AddNew() As IAdvertisementText

        Function Add(ByVal Item As IAdvertisementText) As Integer

        Sub Remove(ByVal Item As IAdvertisementText)

        Overloads Sub Fill(ByVal AdvertisementId As Long)

    End Interface
End Namespace
