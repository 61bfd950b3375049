' A comment attached to a customer within an organization and organization unit, typed by a
' comment type ICode with a String twin. There is no plain AddedBy string. Instead, the author is
' exposed as an AddedByUserId code pair, a settable list of users and a read-only
' IPersonaSecurityUser.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Cache
Imports CALNENIX.API.PersonaSecurityInfo

Namespace CustomerInfo

    Public Interface ICustomerComment
        Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties"

        ''' <summary>
        ''' This is the Long key taken by both ICustomerComments.Fill and
        ''' ICustomerCommentHouseholdMemberViewList.Fill.
        ''' </summary>
        Property CustomerCommentId() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property CommentTypeCode() As CALNENIX.API.Core.ICode
        Property CommentTypeCodeString() As String
        Property Comments() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property UserName() As String
        Property UserNameWithId() As String
        Property AddedByUserId() As CALNENIX.API.Core.ICode
        Property AddedByUserIdString() As String
        Property AddedByUserList() As CALNENIX.API.Core.ICodeList
        ReadOnly Property AddedByUserInfo() As IPersonaSecurityUser

#End Region

    End Interface

End Namespace
