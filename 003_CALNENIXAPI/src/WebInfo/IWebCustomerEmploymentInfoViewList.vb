' Declares the typed collection of employment views. Fill takes the customer key pair and then the
' related key pair, both String then Integer, so reversing them still compiles.
Imports CALNENIX.API.Core

Namespace WebInfo

    Public Interface IWebCustomerEmploymentInfoViewList
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IWebCustomerEmploymentInfoView
        Function CreateNew() As IWebCustomerEmploymentInfoView
        Function AddNew() As IWebCustomerEmploymentInfoView
        Function Add(ByVal Item As IWebCustomerEmploymentInfoView) As Integer
        Sub Remove(ByVal Item As IWebCustomerEmploymentInfoView)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal RelatedMasterCustomerId As String, ByVal RelatedSubCustomerId As Integer)
    End Interface

End Namespace
