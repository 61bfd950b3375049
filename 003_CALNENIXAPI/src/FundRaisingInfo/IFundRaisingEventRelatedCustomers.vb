' Declares the typed collection of event related customers over IBusinessObjectCollection. Because
' Item is the default property, list(2) reads the third item, and Fill takes a Long related
' customer id.
Imports CALNENIX.API.Core
Imports System.Data.SqlClient

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRelatedCustomers
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventRelatedCustomer

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventRelatedCustomer

        Overloads Function AddNew() As IFundRaisingEventRelatedCustomer

        Overloads Function Add(ByVal Item As IFundRaisingEventRelatedCustomer) As Integer

        Overloads Sub Remove(ByVal Item As IFundRaisingEventRelatedCustomer)

        Overloads Sub Fill(ByVal FundRaisingEventRelatedCustomerId As Long)

#End Region 'Methods

    End Interface

End Namespace
