Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the PERMISSION table.
''' </summary>
Public Interface IPersonaSecurityPermissions
    Inherits Core.IBusinessObjectCollection

    ''' <summary>
    ''' Default property, so the collection can be indexed directly.
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityPermission


    Function CreateNew() As IPersonaSecurityPermission

    Function AddNew() As IPersonaSecurityPermission

    Overloads Function Add(ByVal Item As IPersonaSecurityPermission) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityPermission)

    ''' <summary>
    ''' Fill takes the application type and permission code, the same two values a permission row
    ''' exposes as writable properties.
    ''' </summary>
    Overloads Sub Fill(ByVal ApplicationTypeCode As String, ByVal PermissionCode As String)
End Interface
End Namespace
