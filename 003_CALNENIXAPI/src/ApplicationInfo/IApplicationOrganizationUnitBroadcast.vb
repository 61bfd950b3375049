' Declares the broadcast settings of one organization unit. It covers email, fax and voice channel
' flags, process, notify and online flags, and sign-in and billing strings. It adds fax cover
' sheet settings, read-only audit fields and a read-only BroadcastCommunications collection.
' IApplicationOrganizationUnitBroadcasts holds these, and the organization unit exposes it as
' Broadcasts.
Imports CALNENIX.API.Core
Namespace ApplicationInfo
Public Interface IApplicationOrganizationUnitBroadcast
    Inherits IBusinessObject

    '*****************************************************
    'Primary Key Properties

    Property OrganizationId() As String

    Property OrganizationUnitId() As String

    '*****************************************************
    'Defines the broadcast record for an individual organization_unit.

    Property BroadcastEmailFlag() As Boolean

    Property BroadcastFaxFlag() As Boolean

    Property BroadcastVoiceFlag() As Boolean

    Property BroadcastForProcessFlag() As Boolean

    Property BroadcastForNotifyFlag() As Boolean

    Property BroadcastForOnlineFlag() As Boolean

    Property BroadcastUserId() As String

    Property BroadcastPassword() As String

    Property BroadcastBillingCode() As String

    ''' <summary>
    ''' FaxCoverSheet is a plain String, separate from the FaxCoverSheetCode pair and from
    ''' FaxCoverSheetFlag; the interface does not link them.
    ''' </summary>
    Property FaxCoverSheet() As String

    Property FaxCoverSheetCode() As ICode
    Property FaxCoverSheetCodeString() As String

    Property FaxGlobalHeader() As String

    Property FaxCoverSheetFields() As String

    Property FaxCoverSheetFlag() As Boolean

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long

    ''' <summary>
    ''' BroadcastCommunications is read-only, so callers work with the returned collection instead
    ''' of assigning one.
    ''' </summary>
    ReadOnly Property BroadcastCommunications() As IApplicationBroadcastCommunications

End Interface
End Namespace
