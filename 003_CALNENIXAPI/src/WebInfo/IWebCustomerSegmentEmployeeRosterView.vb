' Declares a get-only roster row linking an employee to an employer inside a customer segment.
' Both parties appear as String/Integer key pairs. Status, RelationshipCode and CountryCode are
' plain Strings rather than ICode values.
Option Strict Off

Imports System

Namespace WebInfo

    ''' <summary>
    ''' IWebCustomerSegmentEmployeeRosterView interface
    ''' <para>Interface For WebCustomerSegmentEmployeeRosterView BusinessObject</para>
    ''' </summary>
    Public Interface IWebCustomerSegmentEmployeeRosterView
        Inherits Core.IBusinessObject
        ''' <summary>
        ''' EmployerMasterCustomerId/EmployerSubCustomerId identify the employer, and
        ''' MasterCustomerId/SubCustomerId identify the employee on this row.
        ''' </summary>
        ReadOnly Property EmployerMasterCustomerId() As String
        ReadOnly Property EmployerSubCustomerId() As Integer
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property LastName() As String
        ReadOnly Property FirstName() As String
        ReadOnly Property Name() As String
        ReadOnly Property PrimaryEmailAddress() As String
        ReadOnly Property PrimaryPhone() As String
        ReadOnly Property PrimaryJobTitle() As String
        ReadOnly Property City() As String
        ReadOnly Property State() As String
        ReadOnly Property PostalCode() As String
        ReadOnly Property FormattedAddress() As String
        ReadOnly Property Status() As String
        ReadOnly Property RelationshipCode() As String
        ReadOnly Property CountryCode() As String
        ReadOnly Property CountryDescription() As String
        ''' <summary>
        ''' CustomerSegmentID is a Long and is the first argument the list's Fill takes.
        ''' </summary>
        ReadOnly Property CustomerSegmentID() As Long
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ''' <summary>
        ''' SegmentLinkId1 is a String with no companion members on this view.
        ''' </summary>
        ReadOnly Property SegmentLinkId1() As String
    End Interface

End Namespace
