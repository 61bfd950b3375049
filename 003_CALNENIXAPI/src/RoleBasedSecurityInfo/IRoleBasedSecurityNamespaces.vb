' Typed collection of IRoleBasedSecurityNamespace items.
Imports CALNENIX.API.Core

Namespace RoleBasedSecurityInfo
Public Interface IRoleBasedSecurityNamespaces
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    ''' <summary>
    ''' Default lets namespaces(i) stand for namespaces.Item(i), and Overloads hides only a
    ''' same-signature inherited Item rather than every inherited Item.
    ''' </summary>
    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.RoleBasedSecurityInfo.IRoleBasedSecurityNamespace
    Function CreateNew() As CALNENIX.API.RoleBasedSecurityInfo.IRoleBasedSecurityNamespace
    Function AddNew() As CALNENIX.API.RoleBasedSecurityInfo.IRoleBasedSecurityNamespace
    Function Add(ByVal Item As CALNENIX.API.RoleBasedSecurityInfo.IRoleBasedSecurityNamespace) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.RoleBasedSecurityInfo.IRoleBasedSecurityNamespace)
    ''' <summary>
    ''' Fill takes one NamespaceId String, which matches the item's NamespaceId property.
    ''' </summary>
    Sub Fill(ByVal NamespaceId As String)

End Interface
End Namespace
