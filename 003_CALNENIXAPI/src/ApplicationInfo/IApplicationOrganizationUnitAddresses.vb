' Declares the typed collection of organization unit addresses. It provides indexed access to
' IApplicationOrganizationUnitAddress items, CreateNew, AddNew, an Add that returns an Integer,
' and Remove. Fill takes an organization id and a unit id.
Imports CALNENIX.API.Core
Namespace ApplicationInfo

    '************************************************************************************************
    '* Interface Name		:  ApplicationOrganizationUnitAddresses
    '* Description			:  Collection class for ApplicationOrganizationUnitAddresses 
    '*							business objects.
    '*							
    '************************************************************************************************
    Public Interface IApplicationOrganizationUnitAddresses
        Inherits IBusinessObjectCollection

        ''' <summary>
        ''' Default lets callers write addresses(i), and Overloads places this typed Item beside any
        ''' Item inherited from IBusinessObjectCollection.
        ''' </summary>
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationOrganizationUnitAddress

        Function CreateNew() As IApplicationOrganizationUnitAddress
        Function AddNew() As IApplicationOrganizationUnitAddress
        Function Add(ByVal Item As IApplicationOrganizationUnitAddress) As Integer
        Sub Remove(ByVal Item As IApplicationOrganizationUnitAddress)
        ''' <summary>
        ''' Fill takes OrganizationId before OrganizationUnitId, the reverse of the key order
        ''' declared on the address item. Both are Strings, so a swap compiles silently.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String)

    End Interface

End Namespace
