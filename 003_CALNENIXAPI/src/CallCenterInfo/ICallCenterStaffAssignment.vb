Imports CALNENIX.API.Core

Namespace CallCenterInfo
''' <summary>
''' 1. Brief: This class is used to hold information about CalnenixCallCenterStaffAssignments
''' 2. Properties
''' List of Properties and their job
'''     CallCenterStaffAssignmentId= Call center staff assignment id
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     CallTopicCode = Call topic code
'''     CallTopicCodeString = Call topic code description
'''     CallTopicSubcode = Call topic subcode
'''     CallTopicSubcodeString = Call topic subcode description
'''     CallsAssigned = Total calls assigned
'''     AddedBy = User id that added the object
'''     AddedOn = Added on date
'''     ChangedBy = User id that modified the object
'''     ChangedOn = Changed on date
'''     ConcurrencyId = Concurrency control id
'''     StaffUserID = Staff user id login.
'''     StaffUserIDString = Staff user id login.
'''     TotalCallsAssigned = Total calls assigned.
''' </summary>
''' <remarks></remarks>
Public Interface ICallCenterStaffAssignment
    Inherits IBusinessObject

    ''' <summary>
    ''' CallCenterStaffAssignmentId is a settable Int64 here, unlike the read-only keys of other
    ''' records. Fill takes the same value as Long.
    ''' </summary>
    Property CallCenterStaffAssignmentId As Int64
    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property CallTopicCode As ICode
    Property CallTopicCodeString As String
    Property CallTopicSubcode As ICode
    Property CallTopicSubcodeString As String
    ''' <summary>
    ''' CallsAssigned is settable while TotalCallsAssigned is read-only. Both are Int32, so neither
    ''' can exceed 2,147,483,647.
    ''' </summary>
    Property CallsAssigned As Int32
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64
    ''' <summary>
    ''' StaffUserID is an ICode with a separate text in StaffUserIDString, and both are settable.
    ''' </summary>
    Property StaffUserID As ICode
    Property StaffUserIDString As String
    ReadOnly Property TotalCallsAssigned As Int32

    ''' <summary>
    ''' ComputeCallsAssigned returns its count as an Int32. The signature alone does not say whether
    ''' it also changes CallsAssigned or TotalCallsAssigned.
    ''' </summary>
    Function ComputeCallsAssigned() As Int32

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about CallCenterStaffAssignments
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     CallCenterStaffAssignmentId= Call center staff assignment id
''' </summary>
''' <remarks></remarks>
Public Interface ICallCenterStaffAssignments
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ICallCenterStaffAssignment
    Function CreateNew() As ICallCenterStaffAssignment
    Function AddNew() As ICallCenterStaffAssignment
    Function Add(ByVal Item As ICallCenterStaffAssignment) As Integer
    Sub Remove(ByVal Item As ICallCenterStaffAssignment)

    Sub Fill(CallCenterStaffAssignmentId As Long)

End Interface
End Namespace
