' Declares the typed collection of IApplicationOrganizationUnitAdvertisingProdDefaultsBase items.
' It offers indexed access, creation, adding, removal, and a Fill that takes only a product type
' code.
Imports CALNENIX.API.Core

Namespace ApplicationInfo

    '************************************************************************************************
    '* Interface Name		:  IApplicationOrganizationUnitAdvertisingProdDefaultsBases
    '* Description			:  Collection class for ApplicationOrganizationUnitAdvertisingProdDefaultsBase
    '*							business objects.
    '*							
    '************************************************************************************************
    Public Interface IApplicationOrganizationUnitAdvertisingProdDefaultsBases
        Inherits IBusinessObjectCollection

        ''' <summary>
        ''' Default makes bases(i) return the typed item, and Overloads places it beside any Item
        ''' inherited from IBusinessObjectCollection.
        ''' </summary>
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationOrganizationUnitAdvertisingProdDefaultsBase

        Function CreateNew() As IApplicationOrganizationUnitAdvertisingProdDefaultsBase
        Function AddNew() As IApplicationOrganizationUnitAdvertisingProdDefaultsBase
        Function Add(ByVal Item As IApplicationOrganizationUnitAdvertisingProdDefaultsBase) As Integer
        Sub Remove(ByVal Item As IApplicationOrganizationUnitAdvertisingProdDefaultsBase)
        ''' <summary>
        ''' The single ProductTypeCode argument matches the only key-like property of the Base item;
        ''' unlike the organization unit collection, this Fill takes no organization or unit.
        ''' </summary>
        Sub Fill(ByVal ProductTypeCode As String)

    End Interface

End Namespace
