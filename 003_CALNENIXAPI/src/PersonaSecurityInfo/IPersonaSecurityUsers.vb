Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the USER table.
''' </summary>
Public Interface IPersonaSecurityUsers
    Inherits Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityUser


    Function CreateNew() As IPersonaSecurityUser

    Function AddNew() As IPersonaSecurityUser

    Overloads Function Add(ByVal Item As IPersonaSecurityUser) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityUser)

    Overloads Sub Fill(ByVal UserId As String)
    ''' <summary>
    ''' ClearValidationIssues is declared on the collection, not on a single user.
    ''' </summary>
    Sub ClearValidationIssues()

End Interface
End Namespace
