' Typed collection of IWebMetadataTable entries on IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMetadataTables
	Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebMetadataTable
    Function CreateNew() As IWebMetadataTable
    Function AddNew() As IWebMetadataTable
    Function Add(ByVal Item As IWebMetadataTable) As Integer
    Sub Remove(ByVal Item As IWebMetadataTable)
    ''' <summary>
    ''' Shadows any inherited Fill; tables are loaded by a single Long table id.
    ''' </summary>
    Shadows Sub Fill(ByVal WebMetadataTableId As Long)
#End Region

End Interface

End Namespace
