' Text body, special instructions and comments for an advertisement, with no id beyond
' AdvertisementId, plus read-only audit and concurrency fields.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AdvertisingInfo
    Public Interface IAdvertisementText
        Inherits IBusinessObject

        Property AdvertisementId() As Long
        Property AdvertisementText() As String
        Property SpecialInstructions() As String
        Property Comments() As String
        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As DateTime

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As DateTime


        ReadOnly Property ConcurrencyId() As Long
    End Interface
End Namespace
