' Declares the typed collection of committee views. Fill takes the member key pair first and the
' committee key pair second, each as String then Integer. Because the types match, swapping the
' two pairs still compiles.
Imports CALNENIX.API.Core

Namespace WebInfo

    Public Interface IWebCustomerCommitteeInfoViewList
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IWebCustomerCommitteeInfoView
        Function CreateNew() As IWebCustomerCommitteeInfoView
        Function AddNew() As IWebCustomerCommitteeInfoView
        Function Add(ByVal Item As IWebCustomerCommitteeInfoView) As Integer
        Sub Remove(ByVal Item As IWebCustomerCommitteeInfoView)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal CommitteeMasterCustomer As String, ByVal CommitteeSubCustomer As Integer)
    End Interface

End Namespace
