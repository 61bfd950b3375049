' Declares the typed collection of segment control views. Fill takes nine arguments, and the seven
' after SubCustomerId are all Strings, so swapping two of them still compiles; naming them with :=
' at call sites guards the order. SegmentRuleCode goes in as a String although the view exposes it
' as an ICode.
Imports CALNENIX.API.Core

Namespace WebInfo

    Public Interface IWebCustomerSegmentControlViewList
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IWebCustomerSegmentControlView
        Function CreateNew() As IWebCustomerSegmentControlView
        Function AddNew() As IWebCustomerSegmentControlView
        Function Add(ByVal Item As IWebCustomerSegmentControlView) As Integer
        Sub Remove(ByVal Item As IWebCustomerSegmentControlView)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal SegmentOwnerMasterCustomerId As String, ByVal SegmentOwnerSubCustomerId As String, ByVal SegmentQualifier1 As String, ByVal SegmentQualifier2 As String, ByVal SegmentRuleCode As String)
    End Interface

End Namespace
