' Typed collection of IWebPwfParameter entries on IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebPwfParameters
	Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebPwfParameter
    Function CreateNew() As IWebPwfParameter
    Function AddNew() As IWebPwfParameter
    Function Add(ByVal Item As IWebPwfParameter) As Integer
    Sub Remove(ByVal Item As IWebPwfParameter)
    ''' <summary>
    ''' Shadows any inherited Fill; parameters are loaded by a single Long id.
    ''' </summary>
    Shadows Sub Fill(ByVal ParameterId As Long)
#End Region

End Interface

End Namespace
