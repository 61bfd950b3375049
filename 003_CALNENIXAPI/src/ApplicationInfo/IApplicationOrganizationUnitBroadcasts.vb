' Declares the typed collection of IApplicationOrganizationUnitBroadcast items, which the
' organization unit returns from Broadcasts. It offers indexed access, creation, adding, removal,
' and a Fill taking an organization id and unit id. The base type is fully qualified because the
' file has no Imports.
Namespace ApplicationInfo
    '************************************************************************************************
    '* Interface Name		:  ApplicationOrganizationUnitBroadcasts
    '* Description			:  Collection class for ApplicationOrganizationUnitBroadcast
    '*							business objects.
    '*							
    '************************************************************************************************
    Public Interface IApplicationOrganizationUnitBroadcasts
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        ''' <summary>
        ''' Default makes broadcasts(i) return the typed item, and Overloads places it beside any
        ''' Item inherited from the base collection.
        ''' </summary>
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationOrganizationUnitBroadcast

        Function CreateNew() As IApplicationOrganizationUnitBroadcast
        Function AddNew() As IApplicationOrganizationUnitBroadcast
        Function Add(ByVal Item As IApplicationOrganizationUnitBroadcast) As Integer
        Sub Remove(ByVal Item As IApplicationOrganizationUnitBroadcast)

        ''' <summary>
        ''' Fill's parameters follow the broadcast item's key order, OrganizationId then
        ''' OrganizationUnitId. The trailing underscore is an explicit line continuation.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, _
                    ByVal OrganizationUnitId As String)

    End Interface
End Namespace
