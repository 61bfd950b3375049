' Declares the typed collection of product maps over IBusinessObjectCollection, with positional
' access, creation, add, remove by reference and a two-argument Fill.
Imports CALNENIX.API.Core
Imports System.Data.SqlClient


Namespace FundRaisingInfo

    Public Interface IFundRaisingEventProductMaps
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventProductMap

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventProductMap

        Overloads Function AddNew() As IFundRaisingEventProductMap

        Overloads Function Add(ByVal Item As IFundRaisingEventProductMap) As Integer

        Overloads Sub Remove(ByVal Item As IFundRaisingEventProductMap)

        ''' <summary>
        ''' Unlike the sibling collections, Fill takes a map type code as a String alongside the
        ''' Long id, so callers must supply both.
        ''' </summary>
        Overloads Sub Fill(ByVal FundRaisingEventProductMapId As Long, ByVal MapTypeCode As String)

#End Region 'Methods

    End Interface

End Namespace
