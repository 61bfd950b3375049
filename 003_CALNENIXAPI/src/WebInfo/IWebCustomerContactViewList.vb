' Declares the typed collection of contact views. Fill takes the same MasterCustomerId String and
' SubCustomerId Integer pair that each view exposes.
Imports CALNENIX.API.Core

Namespace WebInfo

    Public Interface IWebCustomerContactViewList
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IWebCustomerContactView
        Function CreateNew() As IWebCustomerContactView
        Function AddNew() As IWebCustomerContactView
        Function Add(ByVal Item As IWebCustomerContactView) As Integer
        Sub Remove(ByVal Item As IWebCustomerContactView)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer)
    End Interface

End Namespace
