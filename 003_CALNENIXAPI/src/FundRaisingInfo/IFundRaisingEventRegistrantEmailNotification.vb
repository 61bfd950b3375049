' Declares one email notification record for a registrant at an event detail, holding an email
' address, Donated and Joined Boolean flags, and read-only audit and concurrency fields.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRegistrantEmailNotification
        Inherits IBusinessObject

#Region " Properties "

        Property FundRaisingEventRegistrantEmailNotificationId() As Long

        Property FundRaisingEventRegistrantId() As Long

        Property FundRaisingEventDetailId() As Long

        Property EmailAddress() As String

        Property Donated() As Boolean

        Property Joined() As Boolean

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

#End Region 'Properties

    End Interface

End Namespace
