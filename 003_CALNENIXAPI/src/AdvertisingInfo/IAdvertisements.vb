' Typed collection of IAdvertisement items with indexed access, create, add and remove, and a Fill
' that takes a single advertisement id.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AdvertisingInfo
    Public Interface IAdvertisements
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisement

        Function CreateNew() As IAdvertisement

        Function AddNew() As IAdvertisement

        Function Add(ByVal Item As IAdvertisement) As Integer

        Sub Remove(ByVal Item As IAdvertisement)

        Overloads Sub Fill(ByVal AdvertisementId As Long)
    End Interface
End Namespace
