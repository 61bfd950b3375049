Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the USER_FAVORITE_APPLICATION table.
''' </summary>
Public Interface IPersonaSecurityUserFavoriteApplications
    Inherits Core.IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityUserFavoriteApplication


    Function CreateNew() As IPersonaSecurityUserFavoriteApplication

    Function AddNew() As IPersonaSecurityUserFavoriteApplication

    Overloads Function Add(ByVal Item As IPersonaSecurityUserFavoriteApplication) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityUserFavoriteApplication)

    ''' <summary>
    ''' These overloads differ only by type: a Long selects the row id form and a String selects the
    ''' user form.
    ''' </summary>
    Overloads Sub Fill(ByVal PersonaSecurityUserFavoriteApplicationId As Long)
    Overloads Sub Fill(ByVal UserID As String)


End Interface
End Namespace
