' Typed collection of IWebProductInfo entries on IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebProductInfoList
	Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebProductInfo
    Function CreateNew() As IWebProductInfo
    Function AddNew() As IWebProductInfo
    Function Add(ByVal Item As IWebProductInfo) As Integer
    Sub Remove(ByVal Item As IWebProductInfo)
    ''' <summary>
    ''' Shadows any inherited Fill; products are loaded by the Integer ProductInfoId, not by
    ''' ProductId.
    ''' </summary>
    Shadows Sub Fill(ByVal ProductInfoId As Integer)
#End Region

End Interface

End Namespace
