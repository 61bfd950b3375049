' Declares a typed collection of IApplicationOrganization objects whose Fill takes a single
' organization id string, the OrganizationId key of each organization.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    ''' <summary>
    ''' IApplicationOrganizations represents a collection of IApplicationOrganization(s)
    ''' business objects.
    ''' </summary>
    Public Interface IApplicationOrganizations
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationOrganization
        Overloads Function CreateNew() As IApplicationOrganization
        Overloads Function AddNew() As IApplicationOrganization
        ''' <summary>
        ''' Add returns an Integer, whereas AddNew and CreateNew return the organization object.
        ''' </summary>
        Overloads Function Add(ByVal Item As IApplicationOrganization) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationOrganization)
        Overloads Sub Fill(ByVal OrganizationId As String)

    End Interface
End Namespace
