' Declares the typed collection of product purchase views. Fill takes the customer key pair, an
' OrderDate and a ShortName, matching the view's members. OrderDate is a Date value, so it cannot
' be passed as a null.
Imports CALNENIX.API.Core

Namespace WebInfo

    Public Interface IWebCustomerProductInfoViewList
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IWebCustomerProductInfoView
        Function CreateNew() As IWebCustomerProductInfoView
        Function AddNew() As IWebCustomerProductInfoView
        Function Add(ByVal Item As IWebCustomerProductInfoView) As Integer
        Sub Remove(ByVal Item As IWebCustomerProductInfoView)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal OrderDate As Date, ByVal ShortName As String)
    End Interface

End Namespace
