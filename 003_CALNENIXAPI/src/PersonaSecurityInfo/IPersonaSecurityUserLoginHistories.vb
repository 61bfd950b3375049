Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the USER_LOGIN_HISTORY table.
''' </summary>
Public Interface IPersonaSecurityUserLoginHistories
    Inherits Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityUserLoginHistory

    Function CreateNew() As IPersonaSecurityUserLoginHistory

    Function AddNew() As IPersonaSecurityUserLoginHistory

    Overloads Function Add(ByVal Item As IPersonaSecurityUserLoginHistory) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityUserLoginHistory)

    ''' <summary>
    ''' Fill takes only the Long history id. This contract has no Fill by user id.
    ''' </summary>
    Overloads Sub Fill(ByVal PersonaSecurityUserLoginHistoryId As Long)
End Interface
End Namespace
