' Declares the typed collection of roster rows. Fill takes seven arguments: the segment ID,
' organization and unit, the employer key pair, then the employee key pair. The two pairs share
' the String, Integer types, so swapping employer and employee still compiles; named arguments
' keep them apart.
Imports CALNENIX.API.Core

Namespace WebInfo

    ''' <summary>
    ''' IWebCustomerSegmentEmployeeRosterViewList Interface 
    ''' <para>Collection of WebCustomerSegmentEmployeeRosterView Interfaces</para>
    ''' </summary>
    Public Interface IWebCustomerSegmentEmployeeRosterViewList
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IWebCustomerSegmentEmployeeRosterView
        Function CreateNew() As IWebCustomerSegmentEmployeeRosterView
        Function AddNew() As IWebCustomerSegmentEmployeeRosterView
        Function Add(ByVal Item As IWebCustomerSegmentEmployeeRosterView) As Integer
        Sub Remove(ByVal Item As IWebCustomerSegmentEmployeeRosterView)
        Sub Fill(ByVal CustomerSegmentID As Long, ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal EmployerMasterCustomerId As String, ByVal EmployerSubCustomerId As Integer, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer)
    End Interface

End Namespace
