' Declares the typed collection of fund-raising event products over IBusinessObjectCollection.
' Items are read by Integer position through the default property, so callers can write list(0),
' and Fill takes a Long id.
Imports CALNENIX.API.Core
Imports System.Data.SqlClient


Namespace FundRaisingInfo

    Public Interface IFundRaisingEventProducts
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventProduct

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventProduct

        Overloads Function AddNew() As IFundRaisingEventProduct

        Overloads Function Add(ByVal Item As IFundRaisingEventProduct) As Integer

        Overloads Sub Remove(ByVal Item As IFundRaisingEventProduct)

        Overloads Sub Fill(ByVal FundRaisingEventProductId As Long)

#End Region 'Methods

    End Interface

End Namespace
