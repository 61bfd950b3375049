' Declares a read-only view of one household member's opt-in. It combines household and member
' ids, the member's name and customer keys, and the option's type, names and description. It also
' carries the opt-in and opt-out dates and reason, comments and the delivery method with its
' description. Nothing can be written through this view.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerOptInHouseholdMemberView
        Inherits IBusinessObject

        ' Properties
        ReadOnly Property CustomerHouseholdMemberId() As Long
        ''' <summary>
        ''' CustomerHouseholdId is a String, while CustomerHouseholdMemberId is a Long.
        ''' </summary>
        ReadOnly Property CustomerHouseholdId() As String
        ReadOnly Property LastFirstName() As String
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property OptionTypeCode() As ICode
        ReadOnly Property OptionTypeCodeString() As String
        ReadOnly Property OptionShortName() As String
        ReadOnly Property OptionShortSubname() As String
        ReadOnly Property OptionDescription() As String
        ReadOnly Property OptedInFlag() As Boolean
        ReadOnly Property OptedInDate() As Date
        ReadOnly Property OptInExpirationDate() As Date
        ReadOnly Property OptedOutDate() As Date
        ReadOnly Property OptOutReasonCode() As ICode
        ReadOnly Property OptOutReasonCodeString() As String
        ReadOnly Property Comments() As String
        ReadOnly Property DeliveryMethodCode() As String
        ''' <summary>
        ''' CustomerOptInId is a Long, the same type that ICustomerOptIn uses and that the list's
        ''' Fill takes.
        ''' </summary>
        ReadOnly Property CustomerOptInId() As Long
        ReadOnly Property DeliveryMethodCodeDesc() As String

    End Interface
End Namespace
