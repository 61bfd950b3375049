' Defines validation issue types that a business object carries in its ValidationIssues collection
' while a rule it is checked against is broken, covering volunteer status and dates, aliases,
' disclosures, private contacts, staff assignment, card updates and communication preferences.
' Each type pairs a constructor that fixes severity and message, a GetKey that builds the string
' the issue is looked up by, and a shared Assert that adds a new issue when its Expression is True
' and removes the keyed one when it is False. Callers decide the rule and pass only its outcome,
' so calling Assert on every check both raises an issue and clears a stale one. Keys join the
' object's Guid, the issue's full type name and an optional third part, which lets one object hold
' separate issues of one type per property or message selector.
Imports CALNENIX.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo

#Region " Volunteer Issues "

    ''' <summary>
    ''' Unlike most types here the message comes from the caller, so one type can carry different
    ''' volunteer quantity texts; the key has no message part, so clearing removes the entry
    ''' whatever text it was raised with.
    ''' </summary>
    <Serializable()>
    Public Class CannotUpdateVoluteerQuantityIssue : Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal strMsg As String)
            ' Passes an empty second argument, Error severity, Nothing and False to the base with
            ' the caller's text; most constructors below follow this same argument pattern and
            ' differ only in message and severity.
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, strMsg)
        End Sub

        ''' <summary>
        ''' For an object whose Guid is g this returns "g:&lt;full type name&gt;:", with an empty
        ''' third part after the trailing colon, the same three-part shape used by the types that do
        ''' add a property name.
        ''' </summary>
        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CannotUpdateVoluteerQuantityIssue).FullName)
        End Function

        ''' <summary>
        ''' Expression means "the rule is broken": True raises the issue and False clears it, so a
        ''' caller can re-run the same Assert after each change without tracking whether the issue
        ''' was raised before.
        ''' </summary>
        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject, ByVal strMsg As String)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New CannotUpdateVoluteerQuantityIssue(BusinessObject, strMsg))
            Else
                ' Removal goes by key string, so it only finds the entry if GetKey matches the key
                ' the collection holds for an added issue of this type; BusinessObject must not be
                ' Nothing, since its Guid and collection are read without a check.
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' The message lists the allowed transitions, but nothing here compares statuses; which changes
    ''' are refused is decided entirely by the Expression the caller passes in.
    ''' </summary>
    <Serializable()>
    Public Class CannotChangeAssignmentStatusIssue : Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, _
                     "Assignment Status can only be changed from Requested to Assigned, Confirmed or Declined.")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CannotChangeAssignmentStatusIssue).FullName)
        End Function

        ''' <summary>
        ''' Takes no message argument, so every raised instance carries the same fixed text from the
        ''' constructor.
        ''' </summary>
        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New CannotChangeAssignmentStatusIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Message names Inactive and Suspended as the statuses that permit reactivation; the status
    ''' test itself happens before Assert is called.
    ''' </summary>
    <Serializable()>
    Public Class CannotReactivateIssue : Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Status must be Inactive or Suspended to Reactivate the Volunteer")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CannotReactivateIssue).FullName)
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New CannotReactivateIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    <Serializable()>
    Partial Public Class CannotTerminateIssue : Inherits YesNoIssue

        ''' <summary>
        ''' This type derives from YesNoIssue rather than IssueBase, yet its key and Assert follow
        ''' the same Guid plus type name pattern as the IssueBase types around it.
        ''' </summary>
        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CannotTerminateIssue).FullName)
        End Function

        ''' <summary>
        ''' Builds the issue with a one-argument constructor taking only the object, so no message
        ''' or severity is chosen at this call.
        ''' </summary>
        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New CannotTerminateIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Pairs with CannotReactivateIssue: that one expects Inactive or Suspended, this one expects
    ''' Active, and both are raised by the caller's status check.
    ''' </summary>
    <Serializable()>
    Public Class CannotInactivateIssue : Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Status must be Active to Inactivate the Volunteer")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CannotInactivateIssue).FullName)
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New CannotInactivateIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Carries an Error for a start date later than the end date; whether equal dates count as
    ''' broken is left to the Expression the caller builds.
    ''' </summary>
    <Serializable()>
    Public Class ServiceStartDateIssue : Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Start Date can not be greater than the End Date")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(ServiceStartDateIssue).FullName)
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New ServiceStartDateIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Raised when the caller finds detail records under the volunteer; the key has no third part,
    ''' so one entry stands for all such details.
    ''' </summary>
    <Serializable()>
    Public Class CannotDeleteVolunteerIssue : Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Details exist can not delete Volunteer.")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CannotDeleteVolunteerIssue).FullName)
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New CannotDeleteVolunteerIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' The text compares the qualification end date with the effective date; the comparison is made
    ''' by the caller before Assert.
    ''' </summary>
    <Serializable()>
    Public Class QualEndDateIssue : Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Qualification End Date can not be greater than the Effective Date.")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(QualEndDateIssue).FullName)
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New QualEndDateIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' One entry per object covers any overlap found among the service history dates, since the key
    ''' does not name which dates overlap.
    ''' </summary>
    <Serializable()>
    Public Class OverlappingVolunteerServiceDateIssue : Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Start Date and End Date of Service History can not overlap.")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(OverlappingVolunteerServiceDateIssue).FullName)
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New OverlappingVolunteerServiceDateIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Guards against a duplicate volunteer record; the existence check is done by the caller and
    ''' only its result reaches Assert.
    ''' </summary>
    <Serializable()>
    Public Class CannotCreateVolunteerIssue : Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Volunteer record already exists.")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CannotCreateVolunteerIssue).FullName)
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New CannotCreateVolunteerIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as ServiceStartDateIssue but with its own type name in the key, so an evaluation
    ''' period error and a service date error on one object are raised and cleared apart.
    ''' </summary>
    <Serializable()>
    Public Class EvaluationPeriodDatesIssue : Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Evaluation Period Begin Date can not be greater than the Evaluation Period End Date.")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(EvaluationPeriodDatesIssue).FullName)
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New EvaluationPeriodDatesIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InvalidPropertyEnteredIssue : Inherits IssueBase

        Public Sub New(BusinessObject As IBusinessObject, strPropertyName As String)
            ' Unlike most types here the property name is passed as the base's second argument and
            ' also fills the text, so "Phone" gives the message "Please enter valid Phone."
            MyBase.New(BusinessObject, strPropertyName, IssueSeverityEnum.Error, Nothing, False, String.Format("Please enter valid {0}.", strPropertyName))
        End Sub

        ''' <summary>
        ''' This key adds the property name as a third part, so one object can carry a separate
        ''' issue per property. For example, a property "Email" gives
        ''' "&lt;Guid&gt;:CALNENIX.API.BraleLix.CustomerInfo.InvalidPropertyEnteredIssue:Email".
        ''' Clearing "Email" leaves any other property's issue in place.
        ''' </summary>
        Public Shared Function GetKey(BusinessObject As IBusinessObject, strPropertyName As String) As String
            Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(InvalidPropertyEnteredIssue).FullName, strPropertyName)
        End Function

        ''' <summary>
        ''' Call with the same strPropertyName used when raising, because the name is part of the
        ''' key and a different name would clear some other property's issue or none.
        ''' </summary>
        Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, strPropertyName As String)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InvalidPropertyEnteredIssue(BusinessObject, strPropertyName))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject, strPropertyName))
            End If
        End Sub
    End Class
#End Region
#Region "Customer Alias Issues"
    ''' <summary>
    ''' Uses Disallow severity instead of Error; the four Disallow types in this file are this one,
    ''' CannotDeletePrimaryAliasIssue, CannotMarkPrivate and InformInactiveStaffUserIssue.
    ''' </summary>
    <Serializable()>
    Public Class CannotModifyAliasIssue : Inherits IssueBase

        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Disallow, Nothing, False, "A customer's primary alias cannot be modified")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            ' Builds the key with string interpolation instead of String.Format, giving the same
            ' "Guid:type name:" form as the keys above.
            Return $"{BusinessObject.Guid}:{GetType(CannotModifyAliasIssue).FullName}:"
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New CannotModifyAliasIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
#End Region

#Region "Customer Alias Issues"
    ''' <summary>
    ''' A separate type from CannotModifyAliasIssue, so a blocked delete and a blocked change on the
    ''' same alias are tracked under different keys.
    ''' </summary>
    <Serializable()>
    Public Class CannotDeletePrimaryAliasIssue : Inherits IssueBase

        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Disallow, Nothing, False, "A customer's primary alias cannot be deleted")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return $"{BusinessObject.Guid}:{GetType(CannotDeletePrimaryAliasIssue).FullName}:"
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New CannotDeletePrimaryAliasIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
#End Region
#Region "Customer Disclosure Issues"
    ''' <summary>
    ''' The rule ties the flag to a null End Date; the caller evaluates both values and passes only
    ''' whether the combination is wrong.
    ''' </summary>
    <Serializable()>
    Public Class IncludeEndedDisclosureFlagIssue : Inherits IssueBase
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Include Ended Disclosure Flag must be False, if End Date is null.")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return $"{BusinessObject.Guid}:{GetType(IncludeEndedDisclosureFlagIssue).FullName}:"
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New IncludeEndedDisclosureFlagIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Its text matches ServiceStartDateIssue in meaning, but the distinct type name keeps
    ''' disclosure date errors separate from service date errors on one object.
    ''' </summary>
    <Serializable()>
    Public Class InvalidDisclosureDatesIssue : Inherits IssueBase
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Begin Date can not be greater than the End Date.")
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return $"{BusinessObject.Guid}:{GetType(InvalidDisclosureDatesIssue).FullName}:"
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InvalidDisclosureDatesIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
#End Region

#Region " Issues Assign Private Flag "
    <Serializable()>
    Public Class CannotMarkPrivate : Inherits IssueBase

        Public Sub New(BusinessObject As IBusinessObject, PropertyName As String)
            ' PropertyName does not reach the base, which gets an empty second argument; it only
            ' shapes the key, so the same object can hold one entry per property name.
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Disallow, Nothing, False, _
                          "Please assign a staff to the contact before marking it private.")
        End Sub

        Public Shared Function GetKey(BusinessObject As IBusinessObject, PropertyName As String) As String
            Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(CannotMarkPrivate).FullName, PropertyName)
        End Function

        ''' <summary>
        ''' Clearing needs the same PropertyName passed when raising, because GetKey puts it in the
        ''' third part of the key.
        ''' </summary>
        Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, PropertyName As String)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New CannotMarkPrivate(BusinessObject, PropertyName))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject, PropertyName))
            End If
        End Sub
    End Class
#End Region

#Region "InvalidCommunicationLocationIssue"
    ''' <summary>
    ''' Raised when the caller finds BUSINESSFAX or HOMEFAX used with a method other than fax; no
    ''' third key part, so one entry per object.
    ''' </summary>
    <Serializable()>
    Public Class InvalidCommunicationLocationIssue : Inherits IssueBase
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "BUSINESSFAX and HOMEFAX is applicable to FAX only.")
        End Sub

        Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return $"{BusinessObject.Guid}:{GetType(InvalidCommunicationLocationIssue).FullName}:"
        End Function

        Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InvalidCommunicationLocationIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
#End Region

#Region " Inactive Staff Issues "
    ''' <summary>
    ''' Error severity with a fixed text; InformInactiveStaffUserIssue below covers a similar case
    ''' with Disallow severity, and the two have different type names, so both can be present at
    ''' once.
    ''' </summary>
    <Serializable()>
    Public Class InactiveStaffUserIssue : Inherits IssueBase
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Assigned staff member is not active.")
        End Sub

        Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return $"{BusinessObject.Guid}:{GetType(InactiveStaffUserIssue).FullName}:"
        End Function

        Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InactiveStaffUserIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Uses Disallow severity and a text saying the assignment was not made, whereas
    ''' InactiveStaffUserIssue reports an inactive staff member already assigned.
    ''' </summary>
    <Serializable()>
    Public Class InformInactiveStaffUserIssue : Inherits IssueBase
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Disallow, Nothing, False, "Staff Member could not be assigned because it is inactive.")
        End Sub

        Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return $"{BusinessObject.Guid}:{GetType(InformInactiveStaffUserIssue).FullName}:"
        End Function

        Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InformInactiveStaffUserIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
#End Region

#Region "Update Card Info Issue"
    ''' <summary>
    ''' The text comes from the caller, so the issue can carry whatever error text the card update
    ''' produced.
    ''' </summary>
    <Serializable()>
    Public Class ErrorUpdatingCreditCardInformationIssue : Inherits IssueBase
        Public Sub New(BusinessObject As IBusinessObject, ErrorMessage As String)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, ErrorMessage)
        End Sub

        Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return $"{BusinessObject.Guid}:{GetType(ErrorUpdatingCreditCardInformationIssue).FullName}:"
        End Function

        ''' <summary>
        ''' Takes BusinessObject before Expression, the reverse of every other Assert in this file,
        ''' so calls must follow this order.
        ''' </summary>
        Public Shared Sub Assert(BusinessObject As IBusinessObject, Expression As Boolean, ErrorMessage As String)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New ErrorUpdatingCreditCardInformationIssue(BusinessObject, ErrorMessage))
            Else
                ' The key leaves out ErrorMessage, so clearing removes the raised entry regardless
                ' of which error text it carried.
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
#End Region

#Region "Customer Opt-In Issues"
    <Serializable()>
    Public Class InvalidBlastEmailPromotionFlagIssue : Inherits IssueBase
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Blast email promotion not allowed, when email is not allowed.")
        End Sub

        Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
            ' When BusinessObject is Nothing the Guid part is left out instead of being read, so
            ' GetKey returns a key with only the type name part rather than throwing.
            If BusinessObject Is Nothing Then Return $"{String.Empty}:{GetType(InvalidBlastEmailPromotionFlagIssue).FullName}:"
            Return $"{BusinessObject.Guid}:{GetType(InvalidBlastEmailPromotionFlagIssue).FullName}:"
        End Function

        Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            ' Returns before touching the collection when there is no object, so a Nothing
            ' argument neither raises nor clears anything.
            If BusinessObject Is Nothing Then Return
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InvalidBlastEmailPromotionFlagIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Raised when the caller finds another opt-in record for the same customer; the uniqueness
    ''' check happens before Assert.
    ''' </summary>
    <Serializable()>
    Public Class NotUniqueIssue : Inherits IssueBase
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "The Customer Opt In record already Exist.")
        End Sub

        Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
            If BusinessObject Is Nothing Then Return $"{String.Empty}:{GetType(NotUniqueIssue).FullName}:"
            Return $"{BusinessObject.Guid}:{GetType(NotUniqueIssue).FullName}:"
        End Function

        Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If BusinessObject Is Nothing Then Return
            If Expression Then
                BusinessObject.ValidationIssues.Add(New NotUniqueIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

#End Region

#Region "Customer Communication Preference Issues"
    <Serializable()>
    Public Class InvalidOptedflagIssue : Inherits IssueBase
        ''' <summary>
        ''' Takes the text from the caller, like CannotUpdateVoluteerQuantityIssue, so different
        ''' opted-flag rules can share this one type and key.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, Message As String)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, Message)
        End Sub

        Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
            If BusinessObject Is Nothing Then Return $"{String.Empty}:{GetType(InvalidOptedflagIssue).FullName}:"
            Return $"{BusinessObject.Guid}:{GetType(InvalidOptedflagIssue).FullName}:"
        End Function

        Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, Message As String)
            ' Same Nothing guard as the opt-in issues; the key again leaves out Message, so one
            ' entry per object covers every opted-flag text.
            If BusinessObject Is Nothing Then Return
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InvalidOptedflagIssue(BusinessObject, Message))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InValidCommunicationChoiceIssue : Inherits IssueBase
        ''' <summary>
        ''' Uses the two-argument base constructor and then sets severity, response flag, caption
        ''' and text one by one; MessageFor also goes to the base as its second argument.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, MessageFor As String)
            MyBase.New(BusinessObject, MessageFor)
            MyBase.Severity = IssueSeverityEnum.Error
            MyBase.ResponseRequired = False
            MyBase.Caption = "Invalid Communication Choice Issue"
            ' MessageFor selects one of three fixed texts; if it matches none of them no Message
            ' is set here and the issue keeps whatever the base constructor gave it.
            If Utilities.StringsEqual(MessageFor, "OptionTypeCode") Then
                MyBase.Message = "CommunicationChoiceCode should be null, when Option Type is not STANDING_COMMUNICATION or LIST or DISCUSSION_GROUP."
            ElseIf Utilities.StringsEqual(MessageFor, "PreferredCommunicationMethodCode") Then
                MyBase.Message = "CommunicationChoiceCode can not be set to DEFINED_PREFERRED_METHOD, when customer Preferred Communication method code is not supported by the standing communication or List."
            ElseIf Utilities.StringsEqual(MessageFor, "DISCUSSION_GROUP") Then
                MyBase.Message = "CommunicationChoiceCode must be EMAIL, when Option type in DISCUSSION_GROUP."
            End If
        End Sub

        ''' <summary>
        ''' No Nothing check here, but Assert returns before calling it when the object is missing;
        ''' with MessageFor "OptionTypeCode" the key is "g:&lt;full type name&gt;:OptionTypeCode".
        ''' </summary>
        Public Shared Function GetKey(BusinessObject As IBusinessObject, MessageFor As String) As String
            Return $"{BusinessObject.Guid}:{GetType(InValidCommunicationChoiceIssue).FullName}:{MessageFor}"
        End Function

        ''' <summary>
        ''' Because MessageFor is in the key, Assert(False, obj, "OptionTypeCode") clears only that
        ''' entry and leaves a "DISCUSSION_GROUP" entry on the same object in place.
        ''' </summary>
        Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, MessageFor As String)
            If BusinessObject Is Nothing Then Return
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InValidCommunicationChoiceIssue(BusinessObject, MessageFor))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject, MessageFor))
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InValidPreferredCommunicationMethodIssue : Inherits IssueBase
        ''' <summary>
        ''' OptionType works as a selector among six fixed strings, several of them naming flags or
        ''' cases rather than option types; it is also the base's second argument and the key's
        ''' third part.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, OptionType As String)
            MyBase.New(BusinessObject, OptionType)
            MyBase.Severity = IssueSeverityEnum.Error
            MyBase.ResponseRequired = False
            MyBase.Caption = "Preferred Communication Method Issue"
            ' The branches are checked in order and stop at the first match; a value matching none
            ' leaves Message as the base constructor set it, with only the caption fixed here.
            If Utilities.StringsEqual(OptionType, "DISCUSSION_GROUP") Then
                MyBase.Message = "The Preferred Communication Method must be EMAIL, when Option type in DISCUSSION_GROUP."
            ElseIf Utilities.StringsEqual(OptionType, "ALLOW_EMAIL_FLAG") Then
                MyBase.Message = "Preferred Communication Method cannot be EMAIL or EMAIL_AND_MAIL, when customer can not be emailed."
            ElseIf Utilities.StringsEqual(OptionType, "ALLOW_FAX_FLAG") Then
                MyBase.Message = "Preferred Communication Method cannot be FAX, when customer can not be faxed."
            ElseIf Utilities.StringsEqual(OptionType, "SOLICITAIONORLIST") Then
                MyBase.Message = "PreferredCommunicationMethodCode can only be set to communication method supported by Standing Communication or List and by customer solicitation flags."
            ElseIf Utilities.StringsEqual(OptionType, "PREFERREDCOMMUNICATIONCANNOTBESET") Then
                MyBase.Message = "The Preferred Communication Method can not be set, when Option Type is not STANDING_COMMUNICATION or LIST or DISCUSSION_GROUP."
            ElseIf Utilities.StringsEqual(OptionType, "OPTION2") Then
                MyBase.Message = "PreferredCommunicationMethodCode must be EMAIL."
            End If

        End Sub


        ''' <summary>
        ''' Each selector gets its own key, so "ALLOW_EMAIL_FLAG" and "ALLOW_FAX_FLAG" issues on one
        ''' object are raised and cleared independently.
        ''' </summary>
        Public Shared Function GetKey(BusinessObject As IBusinessObject, OptionType As String) As String
            Return $"{BusinessObject.Guid}:{GetType(InValidPreferredCommunicationMethodIssue).FullName}:{OptionType}"
        End Function

        Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, OptionType As String)
            If BusinessObject Is Nothing Then Return
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InValidPreferredCommunicationMethodIssue(BusinessObject, OptionType))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject, OptionType))
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InValidPreferredAddressIdIssue : Inherits IssueBase
        ''' <summary>
        ''' Raised when the caller finds the preferred address status is not GOOD.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Preferred Address status is not GOOD.")
        End Sub


        Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return $"{BusinessObject.Guid}:{GetType(InValidPreferredAddressIdIssue).FullName}:"
        End Function

        ''' <summary>
        ''' Same Nothing guard as the other communication preference issues; GetKey itself reads
        ''' Guid directly and relies on this early return.
        ''' </summary>
        Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If BusinessObject Is Nothing Then Return
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InValidPreferredAddressIdIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InValidPreferredAddressTypeIssue : Inherits IssueBase
        Public Sub New(BusinessObject As IBusinessObject)
            ' Its text is the same as InValidPreferredAddressIdIssue's, but the keys differ by
            ' type name, so each one is raised and cleared on its own.
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Preferred Address status is not GOOD.")
        End Sub

        Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return $"{BusinessObject.Guid}:{GetType(InValidPreferredAddressTypeIssue).FullName}:"
        End Function

        Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If BusinessObject Is Nothing Then Return
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InValidPreferredAddressTypeIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
#End Region

End Namespace
