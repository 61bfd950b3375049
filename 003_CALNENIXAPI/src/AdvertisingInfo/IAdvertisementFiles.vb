' Typed collection of IAdvertisementFile items, exposed by IAdvertisement as Files; Fill takes the
' file's own id rather than the advertisement id.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AdvertisingInfo
    Public Interface IAdvertisementFiles
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisementFile

        Function CreateNew() As IAdvertisementFile

        Function AddNew() As IAdvertisementFile

        Function Add(ByVal Item As IAdvertisementFile) As Integer

        Sub Remove(ByVal Item As IAdvertisementFile)

        Overloads Sub Fill(ByVal AdvertisementFileId As Long)

    End Interface
End Namespace
