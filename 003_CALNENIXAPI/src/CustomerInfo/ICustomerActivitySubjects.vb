' Defines the contract for an additional subject of a customer activity and its typed collection,
' exposed by ICustomerActivity as MoreSubjects. Each subject has its own
' CustomerActivitySubjectId, the owning CustomerActivityId, and a topic code and subcode, each as
' a Core.ICode/String pair.
Option Explicit On
Option Strict On 
Namespace CustomerInfo

    Public Interface ICustomerActivitySubject
        Inherits CALNENIX.API.Core.IBusinessObject

        '--> file object fields
        Property CustomerActivityId() As Long
        ''' <summary>
        ''' These topic pairs repeat the CallTopicCode and CallTopicSubcode pairs that
        ''' ICustomerActivity declares directly.
        ''' </summary>
        Property CallTopicCode() As Core.ICode
        Property CallTopicCodeString() As String
        Property CallTopicSubcode() As Core.ICode
        Property CallTopicSubcodeString() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        '-->This is primary key 
        Property CustomerActivitySubjectId() As Long

    End Interface

    Public Interface ICustomerActivitySubjects
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        '--> properties
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerActivitySubject

        '--> methods
        Function CreateNew() As ICustomerActivitySubject
        Function AddNew() As ICustomerActivitySubject
        Function Add(ByVal Item As ICustomerActivitySubject) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerActivitySubject) 'this is to remove from the array (not db)
        ''' <summary>
        ''' Fill takes CustomerActivitySubjectId, not CustomerActivityId.
        ''' </summary>
        Sub Fill(ByVal CustomerActivitySubjectId As Long)

    End Interface

End Namespace
