' Declares a business object that links a product id to a session track, exposed both as an ICode
' and as a string. It carries read-only audit stamps, a concurrency id and a nested
' IMeetingSessionProductTracks collection.
Imports CALNENIX.API.Core

Namespace MeetingInfo
    Public Interface IMeetingParentProductTrack
        Inherits Core.IBusinessObject

        Property ProductId As Long
        Property SessionTrackCode As ICode
        Property SessionTrackCodeString As String

        Property SessionSummary As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long


        ReadOnly Property SessionTracks As IMeetingSessionProductTracks

    End Interface
End Namespace
