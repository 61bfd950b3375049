Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the USER_LOGIN_HISTORY table.
''' </summary>
Public Interface IPersonaSecurityUserLoginHistory
    Inherits Core.IBusinessObject

    Property PersonaSecurityUserLoginHistoryId() As Long

    Property UserId() As String

    Property WorkStationIpAddress() As String

    Property LoginTimestamp() As Date

    ''' <summary>
    ''' LogoutTimestamp is a Date, a value type, so a session with no logout cannot read as Nothing.
    ''' </summary>
    Property LogoutTimestamp() As Date

    Property SuccessfulFlag() As Boolean

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long
End Interface
End Namespace
