' Declares an invitation record for an event detail and its collection. A record names an invitee
' by master and sub customer id and tracks three stages, each a flag with a date: invited, RSVP
' and attended. The event detail lists InvitedWalkers, RSVPWalkers and Attendees all use this
' collection type.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace FundRaisingInfo
Public Interface IFundRaisingEventInvitation
    Inherits IBusinessObject

    Property FundRaisingEventInvitationId() As Long 'FundRaisingEventRegistrantId column in database
    Property FundRaisingEventDetailId() As Long
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    Property LabelName() As String
    Property AttendanceDate() As DateTime
    Property Comments() As String
    Property InvitationFlag() As Boolean
    Property InvitationDate() As DateTime
    Property RsvpFlag() As Boolean
    Property RsvpDate() As DateTime
    Property AttendedFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' SelectInvitee is a settable Boolean held on the record.
    ''' </summary>
    Property SelectInvitee() As Boolean
    Property FundRaisingEventMasterId As Long
    ''' <summary>
    ''' FundRaisingEventMasterId is a settable Long; FundRaisingFunctionInfo is a ReadOnly
    ''' IFundRaisingEventMaster.
    ''' </summary>
    ReadOnly Property FundRaisingFunctionInfo As IFundRaisingEventMaster

End Interface
Public Interface IFundRaisingEventInvitations
    Inherits IBusinessObjectCollection

    Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventInvitation

    Function CreateNew() As IFundRaisingEventInvitation

    Function AddNew() As IFundRaisingEventInvitation

    Overloads Function Add(ByVal Item As IFundRaisingEventInvitation) As Integer

    Overloads Sub Remove(ByVal Item As IFundRaisingEventInvitation)

    Overloads Sub Fill(ByVal FundRaisingEventInvitationId As Long)

End Interface

End Namespace
