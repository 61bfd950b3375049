' Defines one validation issue type for each business rule on customers, constituent roles,
' households, activities, SSO, segment control and tax exemption. Each type builds on the
' framework issue base or a yes/no issue base. Most classes pair a constructor that fixes
' severity, caption and message with a shared GetKey and a shared Assert. GetKey joins the
' object's Guid, the class's full name and an optional field part with colons. Assert adds the
' issue when its Boolean is True and removes the entry stored under GetKey's string when it is
' False, so a rule must pass the same field or code string on every run for its old issue to be
' cleared.
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo
''' <summary>
''' Error-level issue about the layout of one named field. One object can hold a separate format
''' issue for each field, because the field name goes into the base constructor, the caption and the
''' key.
''' </summary>
<Serializable()> _
Public Class InvalidFormatIssue
	Inherits API.Core.Validation.IssueBase

	''' <summary>
	''' With FieldName "Email" the caption reads "Invalid Email Format", and the message is the
	''' caller's text unchanged. ResponseRequired is False, so the issue only reports and asks the
	''' user nothing.
	''' </summary>
	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject, ByVal FieldName As String, ByVal strMessage As String)
		MyBase.New(BusinessObject, FieldName)
		MyBase.Severity = API.Core.Validation.IssueSeverityEnum.ErrorMessage
		MyBase.ResponseRequired = False
		MyBase.Caption = "Invalid " & FieldName & " Format"
		MyBase.Message = strMessage
	End Sub

	''' <summary>
	''' The key joins the object's Guid, this type's full name and the field name with colons, as in
	''' "{guid}:CALNENIX.API.BraleLix.CustomerInfo.InvalidFormatIssue:Email". Clearing finds the issue
	''' only through this string, so it must stay in step with the field name given to the base
	''' constructor.
	''' </summary>
	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject, ByVal FieldName As String) As String
		Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(InvalidFormatIssue).FullName, FieldName)
	End Function

	''' <summary>
	''' Expression is the failure condition, not the success condition: True records the issue and
	''' False clears it. Calling this on every check keeps the collection in step with the field. A
	''' True call adds a new issue object each time, and ValidationIssues decides what happens to a
	''' second entry under the same key.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject, ByVal FieldName As String, ByVal strMessage As String)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New InvalidFormatIssue(BusinessObject, FieldName, strMessage))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject, FieldName))
		End If
	End Sub
End Class

''' <summary>
''' Same shape as the format issue, but for a field whose value breaks a rule. The caption ends in
''' "Value" instead of "Format".
''' </summary>
<Serializable()> _
Public Class InvalidValueIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject, ByVal FieldName As String, ByVal strMessage As String)
		MyBase.New(BusinessObject, FieldName)
		MyBase.Severity = API.Core.Validation.IssueSeverityEnum.ErrorMessage
		MyBase.ResponseRequired = False
		' With FieldName "Status" the caption reads "Invalid Status Value", and the caller
		' supplies the message.
		MyBase.Caption = "Invalid " & FieldName & " Value"
		MyBase.Message = strMessage
	End Sub

	''' <summary>
	''' The full type name sits in the middle of the key, so a value issue and a format issue on the
	''' same field never remove each other.
	''' </summary>
	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject, ByVal FieldName As String) As String
		Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(InvalidValueIssue).FullName, FieldName)
	End Function

	''' <summary>
	''' True adds the issue and False removes the entry keyed by this object and field. FieldName
	''' must match the string used when the issue was raised, or the old issue stays.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject, ByVal FieldName As String, ByVal strMessage As String)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New InvalidValueIssue(BusinessObject, FieldName, strMessage))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject, FieldName))
		End If
	End Sub
End Class

''' <summary>
''' Warning-level issue for a bad code, keyed by the kind of code instead of by a field name.
''' </summary>
<Serializable()> _
Public Class InvalidCodeIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject, ByVal CodeType As String)
		' CodeType is also passed as the base field name, which keeps it in line with the third
		' part of GetKey's string.
		MyBase.New(BusinessObject, CodeType)
		Me.Severity = API.Core.Validation.IssueSeverityEnum.WarningMessage
		Me.Caption = "Invalid Code Issue"
		' Only "KeyCode", "ListCode" and "MarketCode" get a specific message. Any other CodeType
		' leaves Message as the base sets it, under the generic caption.
		Select Case CodeType
			Case "KeyCode"
				Me.Message = "Invalid Key code specified."
			Case "ListCode"
				Me.Message = "Invalid List code specified."
			Case "MarketCode"
				Me.Message = "Invalid Market code specified."
		End Select
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject, ByVal CodeType As String) As String
		Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(InvalidCodeIssue).FullName, CodeType)
	End Function

	''' <summary>
	''' Unlike the other Assert methods, this one takes the concrete BusinessObject class rather
	''' than the interface. It also checks Contains before Remove, so clearing a code issue that was
	''' never raised is skipped. The key is built up front but used only on the clearing path.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.BusinessObject, ByVal CodeType As String)
		Dim startChars As String = GetKey(BusinessObject, CodeType)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New InvalidCodeIssue(BusinessObject, CodeType))
		Else
			If BusinessObject.ValidationIssues.Contains(startChars) Then
				BusinessObject.ValidationIssues.Remove(startChars)
			End If
		End If
	End Sub
End Class

''' <summary>
''' Object-level error raised when a constituent has no role; it is not tied to any field.
''' </summary>
<Serializable()> _
Public Class ConstituentRoleExistIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject)
		' The base gets String.Empty as the field name, ErrorMessage as severity, Nothing and
		' False for the next two slots, and the fixed text as message.
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.ErrorMessage, Nothing, False, "At least one constituent role must be defined for a constituent.")
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		' The format ends in a bare colon, giving "{Guid}:{full type name}:". The key keeps three
		' colon-separated parts, the last one empty, in step with the empty field name above.
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(ConstituentRoleExistIssue).FullName)
	End Function

	''' <summary>
	''' The key has no field part, so each object holds at most one such issue to clear.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New ConstituentRoleExistIssue(BusinessObject))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Object-level error for a role whose end date falls before its begin date. The caller does the
''' date comparison and passes the result as Expression.
''' </summary>
<Serializable()> _
Public Class InvalidConstituentRoleEndDateIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject)
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.ErrorMessage, Nothing, False, "Constituent role end date can not be less than begin date.")
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidConstituentRoleEndDateIssue).FullName)
	End Function

	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New InvalidConstituentRoleEndDateIssue(BusinessObject))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Yes/no question raised when a primary constituent role is about to be ended. It takes its answer
''' choices from the yes/no issue base and sets no text of its own here.
''' </summary>
<Serializable()> _
Public Class CanNotEndPrimaryConstituentRoleIssue
	Inherits API.Core.Validation.YesNoIssue

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CanNotEndPrimaryConstituentRoleIssue).FullName)
	End Function

	''' <summary>
	''' The caller decides when the question applies; passing False withdraws it by the object-level
	''' key.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New CanNotEndPrimaryConstituentRoleIssue(BusinessObject))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Error that carries whatever text the upload failure produced. The message can differ from one
''' failure to the next while the key stays the same.
''' </summary>
<Serializable()> _
Public Class ErrorUploadingActivityDocumentIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject, ByVal ErrorMessage As String)
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.ErrorMessage, Nothing, False, ErrorMessage)
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(ErrorUploadingActivityDocumentIssue).FullName)
	End Function

	''' <summary>
	''' The argument order is reversed compared with the other Assert methods: the business object
	''' comes first and the condition second. A call copied from a neighbouring class will not match
	''' this signature.
	''' </summary>
	Public Shared Sub Assert(ByVal BusinessObject As API.Core.IBusinessObject, ByVal Expression As Boolean, ByVal ErrorMessage As String)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New ErrorUploadingActivityDocumentIssue(BusinessObject, ErrorMessage))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Yes/no question built on CustomerYesNoIssueBase, raised when a primary family contact already
''' exists and another is being set.
''' </summary>
<Serializable()> _
Public Class PrimaryFamilyContactAlreadyExistsIssue
	Inherits CustomerYesNoIssueBase

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(PrimaryFamilyContactAlreadyExistsIssue).FullName)
	End Function

	''' <summary>
	''' The four strings reach the constructor only when the issue is raised. Clearing ignores them
	''' and removes by the object-level key alone.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject, ByVal strLastFirstName As String, ByVal strOldPrimaryContactName As String, ByVal strNewPrimaryContactName As String, ByVal strPrimaryFamilyContactCaption As String)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New PrimaryFamilyContactAlreadyExistsIssue(BusinessObject, strLastFirstName, strOldPrimaryContactName, strNewPrimaryContactName, strPrimaryFamilyContactCaption))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Error for letters in an emergency contact number. The caller does the character check and passes
''' the result as Expression.
''' </summary>
<Serializable()> _
Public Class InvalidEmergencyContactNumber
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject)
		' The one-argument base constructor is used, and severity, caption and message are set
		' afterwards. ResponseRequired is not touched, so it keeps the base default.
		MyBase.New(BusinessObject)
		Me.Severity = API.Core.Validation.IssueSeverityEnum.ErrorMessage
		Me.Caption = "Invalid Emergency Contact Number"
		Me.Message = "Emergency contact number must not have any alphabet."
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidEmergencyContactNumber).FullName)
	End Function

	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New InvalidEmergencyContactNumber(BusinessObject))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' The caller chooses the severity, so the same class can act as an error or as a lower-level
''' notice.
''' </summary>
<Serializable()> _
Public Class SSOValidationIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject, ByVal [Message] As String, ByVal IssueType As API.Core.Validation.IssueSeverityEnum)
		MyBase.New(BusinessObject, String.Empty, IssueType, Nothing, False, [Message])
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(SSOValidationIssue).FullName)
	End Function

	''' <summary>
	''' IssueType defaults to ErrorMessage when omitted. The key ignores both message and severity,
	''' so each object can hold only one SSO issue to clear, and a False call clears it whatever its
	''' level or text.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject, ByVal [Message] As String, Optional ByVal IssueType As API.Core.Validation.IssueSeverityEnum = API.Core.Validation.IssueSeverityEnum.ErrorMessage)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New SSOValidationIssue(BusinessObject, [Message], IssueType))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Yes/no question asking whether related follow-up records should follow a change of state. The
''' attributes register a name, caption, generic message, subsystem and the Yes/No options for the
''' type.
''' </summary>
<Serializable()>
<API.Core.ValidationIssues.ValidationIssue(Name:="UpdateFollowUpActivitiesIssue", Caption:="Update Follow-Up Activities", Message:="Do you also wish to mark the related follow-up records as complete/not complete?", Subsystem:="MRM")> _
<API.Core.ValidationIssues.ValidationIssueOption(API.Core.Validation.StandardResponseEnum.Yes, "Yes")> _
<API.Core.ValidationIssues.ValidationIssueOption(API.Core.Validation.StandardResponseEnum.No, "No")> _
Public Class UpdateFollowUpActivitiesIssue
	Inherits API.Core.Validation.YesNoIssue

	''' <summary>
	''' The constructor replaces the generic attribute message with a specific one. MarkResolved
	''' True asks about marking the records complete; False asks about marking them not complete.
	''' </summary>
	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject, ByVal MarkResolved As Boolean)
		MyBase.New(BusinessObject)
		If MarkResolved Then
			Me.Message = "Do you also wish to mark the related follow-up records as complete?"
		Else
			Me.Message = "Do you also wish to mark the related follow-up records as not complete?"
		End If
	End Sub

	''' <summary>
	''' MarkResolved is not part of the key, so the complete and not-complete variants share one key
	''' and a False Assert clears either one.
	''' </summary>
	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(UpdateFollowUpActivitiesIssue).FullName)
	End Function

	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject, ByVal MarkResolved As Boolean)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New UpdateFollowUpActivitiesIssue(BusinessObject, MarkResolved))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Asks the user to confirm ending the existing corporate parent relationship, since a subsidiary
''' may have only one. The type is described by attributes and its responses are also built by hand
''' in the constructor.
''' </summary>
<Serializable()>
<API.Core.ValidationIssues.ValidationIssue(Name:="UpdateEndDateForOtherCorporateSubsidaryRelationshipsIssue", Caption:="Duplicate Corporate Subsidary Relationships Issue", Message:="Subsidiaries can only have one corporate parent relationship. The existing corporate parent relationship will be ended. Do you want to Continue?", Subsystem:="CUS")> _
<API.Core.ValidationIssues.ValidationIssueOption(API.Core.Validation.StandardResponseEnum.Yes, "Yes")> _
<API.Core.ValidationIssues.ValidationIssueOption(API.Core.Validation.StandardResponseEnum.No, "No")> _
Public Class UpdateEndDateForOtherCorporateSubsidaryRelationshipsIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject, ByVal strMessage As String)
		' Here the fifth base argument is True and two responses are added below, unlike the other
		' six-argument calls in this file, which pass False and add none. Severity stays
		' ErrorMessage.
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.ErrorMessage, Nothing, True, strMessage)
		' Yes is added before No, each with Nothing as its second argument, mirroring the two
		' options named in the attributes.
		With Responses
			.Add(New API.Core.Validation.IssueResponse(API.Core.Validation.StandardResponseEnum.Yes, Nothing, "Yes"))
			.Add(New API.Core.Validation.IssueResponse(API.Core.Validation.StandardResponseEnum.No, Nothing, "No"))
		End With
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(UpdateEndDateForOtherCorporateSubsidaryRelationshipsIssue).FullName)
	End Function

	''' <summary>
	''' The message comes from the caller, not from the attribute text, so the caller can name the
	''' relationship being ended.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject, ByVal strMessage As String)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New UpdateEndDateForOtherCorporateSubsidaryRelationshipsIssue(BusinessObject, strMessage))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Uses MustViewMessage severity with the caller's text, as the household member and cannot-remove
''' issues also do.
''' </summary>
<Serializable()>
Public Class InvalidHouseholdRoleIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject, ByVal [Message] As String)
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.MustViewMessage, Nothing, False, [Message])
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidHouseholdRoleIssue).FullName)
	End Function

	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject, ByVal [Message] As String)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New InvalidHouseholdRoleIssue(BusinessObject, [Message]))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Fixed error raised when the chosen household constituent is not active or does not have the
''' customer class 'HOUSEHOLD'. The caller performs that check.
''' </summary>
<Serializable()>
Public Class InvalidHouseholdConstituentIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject)
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.ErrorMessage, Nothing, False, "Invalid household constituent; it should be an active constituent with a customer class of 'HOUSEHOLD'.")
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidHouseholdConstituentIssue).FullName)
	End Function

	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New InvalidHouseholdConstituentIssue(BusinessObject))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' MustViewMessage issue about a household member. The caller supplies the text, so different
''' member problems can share one object-level key.
''' </summary>
<Serializable()>
Public Class InvalidHouseholdMemberIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject, ByVal [Message] As String)
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.MustViewMessage, Nothing, False, [Message])
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidHouseholdMemberIssue).FullName)
	End Function

	''' <summary>
	''' Different messages all clear through the same key, so a False call removes whichever member
	''' issue the object holds.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject, ByVal [Message] As String)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New InvalidHouseholdMemberIssue(BusinessObject, [Message]))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Error-level household address issue with caller text. Like the others without a field part, it
''' allows one clearable issue per object.
''' </summary>
<Serializable()>
Public Class InvalidHouseholdAddressIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject, ByVal strMessage As String)
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.ErrorMessage, Nothing, False, strMessage)
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidHouseholdAddressIssue).FullName)
	End Function

	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject, ByVal strMessage As String)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New InvalidHouseholdAddressIssue(BusinessObject, strMessage))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Yes/no confirmation before a household is dissolved. Like the other yes/no issues in this file,
''' it sets no text of its own here.
''' </summary>
<Serializable()>
Public Class DissolveHouseholdConfirmationIssue
	Inherits API.Core.Validation.YesNoIssue

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(DissolveHouseholdConfirmationIssue).FullName)
	End Function

	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New DissolveHouseholdConfirmationIssue(BusinessObject))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

<Serializable()>
Public Class HouseholdMemberDateIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject, ByVal DateProperty As String)
		' DateProperty is both the base field name and part of the message. With "EndDate" the
		' text reads "Invalid EndDate. Begin Date should be less than or equal to End Date."
		MyBase.New(BusinessObject, DateProperty, API.Core.Validation.IssueSeverityEnum.ErrorMessage, Nothing, False, String.Format("Invalid {0}. Begin Date should be less than or equal to End Date.", DateProperty))
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject, ByVal DateProperty As String) As String
		' The key includes DateProperty, as in "{Guid}:{full type name}:EndDate", so issues on
		' different date properties of one object are raised and cleared independently.
		Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(HouseholdMemberDateIssue).FullName, DateProperty)
	End Function

	''' <summary>
	''' Clearing must use the same DateProperty string that was used when raising.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject, ByVal DateProperty As String)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New HouseholdMemberDateIssue(BusinessObject, DateProperty))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject, DateProperty))
		End If
	End Sub
End Class

''' <summary>
''' MustViewMessage issue shown when removing the household constituent from its own household is
''' attempted; the caller detects the case.
''' </summary>
<Serializable()>
Public Class CannotRemoveHouseholdConstituentIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject)
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.MustViewMessage, Nothing, False, "Cannot remove household constituent from the household.")
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CannotRemoveHouseholdConstituentIssue).FullName)
	End Function

	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New CannotRemoveHouseholdConstituentIssue(BusinessObject))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Error raised when more than one member is marked head of household. The caller counts the heads
''' and passes a count above one as Expression.
''' </summary>
<Serializable()>
Public Class MultipleHeadOfHouseholdIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject)
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.ErrorMessage, Nothing, False, "Multiple head of households are defined. Only one member can be head of household.")
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(MultipleHeadOfHouseholdIssue).FullName)
	End Function

	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New MultipleHeadOfHouseholdIssue(BusinessObject))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Error for a member added twice to a group. The caller's text can name the duplicate, while the
''' key stays object-level.
''' </summary>
<Serializable()>
Public Class InvalidDuplicateGroupMemberIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject, ByVal [Message] As String)
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.ErrorMessage, Nothing, False, [Message])
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidDuplicateGroupMemberIssue).FullName)
	End Function

	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject, ByVal [Message] As String)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New InvalidDuplicateGroupMemberIssue(BusinessObject, [Message]))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Error for an end date before the begin date. Going by the message, equal dates are acceptable,
''' and the caller must test with that boundary in mind.
''' </summary>
<Serializable()>
Public Class InvalidEndDateIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject)
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.ErrorMessage, Nothing, False, "End Date must be greater than or equal to Begin Date")
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidEndDateIssue).FullName)
	End Function

	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New InvalidEndDateIssue(BusinessObject))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

''' <summary>
''' Issue that belongs to a whole collection rather than to one object.
''' </summary>
<Serializable()>
Public Class DuplicateSegmentControlExistsIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObjectCollection As API.Core.IBusinessObjectCollection)
		' MyBase.New gets Nothing, so the issue has no owning object, and the collection argument
		' is not stored.
		MyBase.New(Nothing)
		Me.Severity = API.Core.Validation.IssueSeverityEnum.ErrorMessage
		Me.Caption = "Duplicate Segment Control Records Exists"
		Me.Message = "Duplicate Segment Control Records Exists in Segments this Customer Controls / Employee Segments Rule"
	End Sub

	Public Shared Function GetKey(ByVal BusinessObjectCollection As API.Core.IBusinessObjectCollection) As String
		' The key ignores its argument and has an empty first part, giving ":{full type name}:".
		' Every collection produces the same string, so issues are kept apart only because each
		' collection has its own ValidationIssues.
		Return String.Format(":{0}:", GetType(DuplicateSegmentControlExistsIssue).FullName)
	End Function

	''' <summary>
	''' Contains guards both branches. Repeated True calls add the issue only once, and a False call
	''' on a collection without the issue does nothing.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObjectCollection As API.Core.IBusinessObjectCollection)
		Dim validationKey As String = GetKey(BusinessObjectCollection)
		If Expression = True Then
			If BusinessObjectCollection.ValidationIssues.Contains(validationKey) = False Then
				BusinessObjectCollection.ValidationIssues.Add(New DuplicateSegmentControlExistsIssue(BusinessObjectCollection))
			End If
		Else
			If BusinessObjectCollection.ValidationIssues.Contains(validationKey) = True Then
				BusinessObjectCollection.ValidationIssues.Remove(validationKey)
			End If
		End If
	End Sub

End Class

<Serializable()>
Public Class PrimarySearchGroupNotFound
	Inherits API.Core.Validation.IssueBase

	''' <summary>
	''' Tolerates a missing object: with Nothing, the first part is String.Empty, giving ":{full
	''' type name}:" instead of failing on Guid.
	''' </summary>
	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		If BusinessObject Is Nothing Then
			Return String.Format("{0}:{1}:", String.Empty, GetType(PrimarySearchGroupNotFound).FullName)
		Else
			Return (String.Format("{0}:{1}:", BusinessObject.Guid, GetType(PrimarySearchGroupNotFound).FullName))
		End If

	End Function

	''' <summary>
	''' Does nothing when BusinessObject is Nothing, since there is then no ValidationIssues to
	''' change. CustomerName is used only on the raising path.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject, ByVal CustomerName As String)
		If Not BusinessObject Is Nothing Then
			If Expression Then
				BusinessObject.ValidationIssues.Add(New PrimarySearchGroupNotFound(BusinessObject, CustomerName))
			Else
				BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
			End If
		End If
	End Sub
End Class

''' <summary>
''' Error for a tax exemption whose begin date is after its end date. Going by the message, equal
''' dates are allowed; the caller makes the comparison.
''' </summary>
<Serializable()>
Public Class TaxExemptDatesIssue
	Inherits API.Core.Validation.IssueBase

	Public Sub New(ByVal BusinessObject As API.Core.IBusinessObject)
		MyBase.New(BusinessObject, String.Empty, API.Core.Validation.IssueSeverityEnum.ErrorMessage, Nothing, False, "Begin Date can not be greater than the End Date.")
	End Sub

	Public Shared Function GetKey(ByVal BusinessObject As API.Core.IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(TaxExemptDatesIssue).FullName)
	End Function

	''' <summary>
	''' True adds the error and False clears it through the object-level key. Only one tax-exempt
	''' date issue per object can be cleared.
	''' </summary>
	Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As API.Core.IBusinessObject)
		If Expression Then
			BusinessObject.ValidationIssues.Add(New TaxExemptDatesIssue(BusinessObject))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If
	End Sub
End Class

End Namespace
