' Declares one cost of a facility room configuration over an effective date range, with currency,
' audit stamps and a read-only IsCurrent flag.
Imports CALNENIX.API.Core

Namespace MeetingInfo
    Public Interface IMeetingRoomCost
        Inherits Core.IBusinessObject

        Property FacilityMasterCustomer() As String
        Property FacilitySubCustomer() As Integer
        Property ConfigurationCode() As ICode
        Property ConfigurationCodeString() As String
        Property EffectiveBeginDate() As Date
        Property EffectiveEndDate() As Date
        Property Cost() As Decimal
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        Property FacilityRoomId() As String
        Property CurrencyCode() As ICode
        Property CurrencyCodeString() As String
        ''' <summary>
        ''' IsCurrent is read-only, while EffectiveBeginDate, EffectiveEndDate and Cost are all
        ''' settable.
        ''' </summary>
        ReadOnly Property IsCurrent() As Boolean

    End Interface
End Namespace
