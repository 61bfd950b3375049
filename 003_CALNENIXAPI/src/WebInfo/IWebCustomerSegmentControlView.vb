' Declares a view of a customer's rights over one segment: rule code, qualifiers, descriptions,
' owner key, and the Boolean permission flags for adding or removing members, placing orders and
' assigning group managers. All members are get-only except CanEditSegmentOwnerFlag.
Imports System

Namespace WebInfo

    Public Interface IWebCustomerSegmentControlView
        Inherits Core.IBusinessObject
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property SegmentRuleCode() As Core.ICode
        ReadOnly Property SegmentRuleCodeString() As String
        ReadOnly Property SegmentQualifier1() As String
        ReadOnly Property SegmentQualifier2() As String
        ReadOnly Property SegmentDescription() As String
        ReadOnly Property SegmentActualDescription() As String
        ReadOnly Property Subsystem() As String
        ReadOnly Property SegmentOwnerMasterCustomerId() As String
        ''' <summary>
        ''' SegmentOwnerSubCustomerId is declared as String, unlike the Integer SubCustomerId, and
        ''' the list's Fill takes it as String too.
        ''' </summary>
        ReadOnly Property SegmentOwnerSubCustomerId() As String
        ReadOnly Property ReadOnlyFlag() As Boolean
        ReadOnly Property CanAddMemberFlag() As Boolean
        ReadOnly Property CanRemoveMemberFlag() As Boolean
        ReadOnly Property CanPlaceOrderFlag() As Boolean
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        Property CanEditSegmentOwnerFlag() As String
        ReadOnly Property CanAssignGroupManagerFlag() As Boolean
        ReadOnly Property CusSegmentControlId() As Long
    End Interface

End Namespace
