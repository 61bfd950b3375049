' Declares the typed collection of customer views. Fill takes the MasterCustomerId String and
' SubCustomerId Integer pair each view exposes.
Imports CALNENIX.API.Core

Namespace WebInfo

    Public Interface IWebCustomerViewList
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IWebCustomerView
        Function CreateNew() As IWebCustomerView
        Function AddNew() As IWebCustomerView
        Function Add(ByVal Item As IWebCustomerView) As Integer
        Sub Remove(ByVal Item As IWebCustomerView)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer)
    End Interface

End Namespace
