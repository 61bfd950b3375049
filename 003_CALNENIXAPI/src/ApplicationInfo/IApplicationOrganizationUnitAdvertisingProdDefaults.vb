' Declares the typed collection of IApplicationOrganizationUnitAdvertisingProdDefault items, the
' type the organization unit exposes as AdvertisingProductDefaults. It offers indexed access,
' CreateNew, AddNew, an Integer-returning Add, Remove and a Fill that takes three key parts. The
' base collection type is written fully qualified because this file has no Imports.
Namespace ApplicationInfo
    '************************************************************************************************
    '* Interface Name		:  ApplicationOrganizationUnitAdvertisingProdDefaults
    '* Description			:  Collection class for ApplicationOrganizationUnitAdvertisingProdDefault
    '*							business objects.
    '*							
    '************************************************************************************************
    Public Interface IApplicationOrganizationUnitAdvertisingProdDefaults
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        ''' <summary>
        ''' Default makes defaults(i) return the typed item, and Overloads places it beside any Item
        ''' inherited from the base collection.
        ''' </summary>
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationOrganizationUnitAdvertisingProdDefault

        Function CreateNew() As IApplicationOrganizationUnitAdvertisingProdDefault
        Function AddNew() As IApplicationOrganizationUnitAdvertisingProdDefault
        Function Add(ByVal Item As IApplicationOrganizationUnitAdvertisingProdDefault) As Integer
        Sub Remove(ByVal Item As IApplicationOrganizationUnitAdvertisingProdDefault)

        ''' <summary>
        ''' Fill takes all three key parts as Strings in the same order as the item's key
        ''' properties: organization, unit, then product type. It takes the String form of the
        ''' product type, not an ICode.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String,
                    ByVal OrganizationUnitId As String,
                    ByVal ProductTypeCode As String)

    End Interface
End Namespace
