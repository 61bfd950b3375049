' Exposes a read-only view of segment definitions, made up of organization, unit, rule code, two
' qualifiers and a description, and a list type for such rows. Unlike the other segment lists in
' this namespace, this list declares no Fill method, so the interface itself offers no way to load
' it by key.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerSegmentsView
      Inherits IBusinessObject

      ReadOnly Property OrganizationId As String
      ReadOnly Property OrganizationUnitId As String
      ReadOnly Property SegmentRuleCode As ICode
      ReadOnly Property SegmentRuleCodeString As String
      ReadOnly Property SegmentQualifier1 As String
      ReadOnly Property SegmentQualifier2 As String
      ReadOnly Property SegmentDescription As String

   End Interface


   Public Interface ICustomerSegmentsViewList
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerSegmentsView
      Function CreateNew() As ICustomerSegmentsView
      Function AddNew() As ICustomerSegmentsView
      Function Add(ByVal Item As ICustomerSegmentsView) As Integer
      Sub Remove(ByVal Item As ICustomerSegmentsView)

   End Interface
End Namespace
