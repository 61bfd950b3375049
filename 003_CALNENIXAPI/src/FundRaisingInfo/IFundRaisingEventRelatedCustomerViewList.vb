' Declares the typed collection of related customer view rows. It offers default Integer-position
' access, create and add factories, remove by reference, and Fill by a related customer id given
' as a Long.
Imports CALNENIX.API.Core
Imports System.Data.SqlClient

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRelatedCustomerViewList
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventRelatedCustomerView

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventRelatedCustomerView
        Overloads Function AddNew() As IFundRaisingEventRelatedCustomerView
        Overloads Function Add(ByVal Item As IFundRaisingEventRelatedCustomerView) As Integer
        Overloads Sub Remove(ByVal Item As IFundRaisingEventRelatedCustomerView)
        Overloads Sub Fill(ByVal FundRaisingEventRelatedCustomerId As Long)

#End Region 'Methods

    End Interface

End Namespace
