' Read-only row that puts household ids and a member's last-first name beside a comment's
' organization, customer, type, text, author and date. Every member is ReadOnly, so the row can
' only be read through this interface.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Cache

Namespace CustomerInfo

    Public Interface ICustomerCommentHouseholdMemberView
        Inherits CALNENIX.API.Core.IBusinessObject

        ReadOnly Property CustomerHouseholdMemberId() As Long
        ReadOnly Property CustomerHouseholdId() As String
        ReadOnly Property LastFirstName() As String
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property CommentTypeCode() As CALNENIX.API.Core.ICode
        ReadOnly Property CommentTypeCodeString() As String
        ReadOnly Property Comments() As String
        ''' <summary>
        ''' Spelled Usernamewithid. Visual Basic ignores the case, but callers in case-sensitive
        ''' languages such as C# must use this exact casing.
        ''' </summary>
        ReadOnly Property Usernamewithid() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property CustomerCommentId() As Long
        ReadOnly Property AddedByUserId() As String
    End Interface
End Namespace
