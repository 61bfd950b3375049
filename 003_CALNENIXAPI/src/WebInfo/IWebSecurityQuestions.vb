' Typed collection of IWebSecurityQuestion entries on IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebSecurityQuestions
    Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebSecurityQuestion
    Function CreateNew() As IWebSecurityQuestion
    Function AddNew() As IWebSecurityQuestion
    Function Add(ByVal Item As IWebSecurityQuestion) As Integer
    ''' <summary>
    ''' This list declares no Fill, so it names no load key of its own.
    ''' </summary>
    Sub Remove(ByVal Item As IWebSecurityQuestion)
#End Region

End Interface

End Namespace
