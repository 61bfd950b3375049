' Exposes a read-only view of a customer's segment membership, including the segment description,
' together with a list type that holds such rows. Every property of the view is ReadOnly, so
' values can only be set by the implementing class.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerSegmentMemberView
      Inherits IBusinessObject

      ReadOnly Property OrganizationId As String
      ReadOnly Property OrganizationUnitId As String
      ReadOnly Property MasterCustomerId As String
      ReadOnly Property SubCustomerId As Int32
      ReadOnly Property SegmentRuleCode As ICode
      ReadOnly Property SegmentRuleCodeString As String
      ReadOnly Property SegmentQualifier1 As String
      ReadOnly Property SegmentQualifier2 As String
      ReadOnly Property SegmentDescription As String

   End Interface


   Public Interface ICustomerSegmentMemberViewList
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerSegmentMemberView
      Function CreateNew() As ICustomerSegmentMemberView
      Function AddNew() As ICustomerSegmentMemberView
      Function Add(ByVal Item As ICustomerSegmentMemberView) As Integer
      Sub Remove(ByVal Item As ICustomerSegmentMemberView)
      ''' <summary>
      ''' Fill takes one argument for each view column, from the organization through
      ''' SegmentDescription. SegmentRuleCode is passed as a string here, which matches
      ''' SegmentRuleCodeString rather than the ICode property.
      ''' </summary>
      Sub Fill(OrganizationId As String,
               OrganizationUnitId As String,
               MasterCustomerId As String,
               SubCustomerId As Integer,
               SegmentRuleCode As String,
               SegmentQualifier1 As String,
               SegmentQualifier2 As String,
               SegmentDescription As String)

   End Interface

End Namespace
