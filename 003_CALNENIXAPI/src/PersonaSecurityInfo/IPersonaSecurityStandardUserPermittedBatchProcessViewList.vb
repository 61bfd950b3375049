Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the STANDARD_USER_PERMITTED_BATCH_PROCESS_VL table.
''' </summary>
Public Interface IPersonaSecurityStandardUserPermittedBatchProcessViewList
    Inherits Core.IBusinessObjectCollection

    ''' <summary>
    ''' Default indexer returns the view row directly.
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityStandardUserPermittedBatchProcessView


    Function CreateNew() As IPersonaSecurityStandardUserPermittedBatchProcessView

    Function AddNew() As IPersonaSecurityStandardUserPermittedBatchProcessView

    Overloads Function Add(ByVal Item As IPersonaSecurityStandardUserPermittedBatchProcessView) As Integer


    Overloads Sub Remove(ByVal Item As IPersonaSecurityStandardUserPermittedBatchProcessView)

    ''' <summary>
    ''' Order is organization, unit, user, application. All four are strings, so a swapped argument
    ''' still compiles.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal UserId As String, ByVal Application As String)
End Interface
End Namespace
