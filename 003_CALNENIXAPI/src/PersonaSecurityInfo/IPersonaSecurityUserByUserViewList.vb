Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the USER_BY_USER_VIEW table.
''' </summary>
Public Interface IPersonaSecurityUserByUserViewList
    Inherits Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityUserByUserView


    Function CreateNew() As IPersonaSecurityUserByUserView

    Function AddNew() As IPersonaSecurityUserByUserView

    Overloads Function Add(ByVal Item As IPersonaSecurityUserByUserView) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityUserByUserView)

    ''' <summary>
    ''' Fill takes only the user id, like the Fill on the USER collection.
    ''' </summary>
    Overloads Sub Fill(ByVal UserId As String)
End Interface
End Namespace
