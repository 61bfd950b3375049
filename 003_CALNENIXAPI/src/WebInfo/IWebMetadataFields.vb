' Typed collection of IWebMetadataField entries on IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMetadataFields
	Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebMetadataField
    Function CreateNew() As IWebMetadataField
    Function AddNew() As IWebMetadataField
    Function Add(ByVal Item As IWebMetadataField) As Integer
    Sub Remove(ByVal Item As IWebMetadataField)
    ''' <summary>
    ''' Shadows any inherited Fill; fields are loaded by table id and object name together.
    ''' </summary>
    Shadows Sub Fill(ByVal WebMetadataTableId As Long, ByVal WebMetadataObjectName As String)
#End Region

End Interface

End Namespace
