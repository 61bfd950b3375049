' Declares the typed collection contract for fund-raising event product components, built on
' IBusinessObjectCollection. Callers read items by position, create or add components, remove them
' by reference, and load the set by a Long id.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventProductComponents
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventProductComponent

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventProductComponent

        Overloads Function AddNew() As IFundRaisingEventProductComponent

        Overloads Function Add(ByVal Item As IFundRaisingEventProductComponent) As Integer

        Overloads Sub Remove(ByVal Item As IFundRaisingEventProductComponent)

        Overloads Sub Fill(ByVal FundRaisingEventProductComponentId As Long)

#End Region 'Methods

    End Interface

End Namespace
