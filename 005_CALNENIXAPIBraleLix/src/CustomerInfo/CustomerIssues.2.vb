' Defines the validation issues that customer business objects raise. Each is a small class that
' fixes its severity, caption and message, and pairs a constructor with a shared GetKey and
' Assert. A caller evaluates a rule and passes the Boolean result to Assert: True builds the issue
' and adds it to the object's ValidationIssues collection, and False removes the entry named by
' the string GetKey builds. Every key is the object's Guid, a colon, the issue's full type name, a
' colon, then an optional suffix. The key therefore separates issue types and, where a property
' name or code is appended, the same type raised for different properties or codes. Some Asserts
' do nothing when the object is Nothing, and some GetKey methods put an empty Guid part in the key
' in that case.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo
    <Serializable()>
    Public Class InValidUnSubscribedOptionIssue
        Inherits IssueBase

        ''' <summary>
        ''' Raises an error tied to one property of the object. PropertyName goes to the base
        ''' constructor and also ends the key, so each property gets its own entry.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, PropertyName As String)
            MyBase.New(BusinessObject, PropertyName)
            ' These assignments run after MyBase.New, so they take effect over whatever the base
            ' constructor set.
            MyBase.Severity = IssueSeverityEnum.Error
            MyBase.ResponseRequired = False
            MyBase.Caption = "Invalid UnSubscribed Option Issue"
            ' Only OptionTypeCode gets a message. For any other PropertyName, Message stays as the
            ' base constructor left it.
            If (Common.Utilities.StringsEqual(PropertyName, "OptionTypeCode")) Then
                MyBase.Message = "Only an unsubscribed option can be selected."
            End If
        End Sub

        ''' <summary>
        ''' Example: for an object with Guid G and PropertyName "OptionTypeCode", the key is G, the
        ''' full type name and OptionTypeCode joined by colons. Guid is read directly, so
        ''' BusinessObject must not be Nothing.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject, PropertyName As String) As String
            Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(InValidUnSubscribedOptionIssue).FullName, PropertyName)
        End Function
        ''' <summary>
        ''' Call this after re-evaluating the rule; Expression True means the issue applies. A
        ''' Nothing BusinessObject makes the whole call do nothing.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, PropertyName As String)
            If BusinessObject IsNot Nothing Then
                If Expression Then
                    BusinessObject.ValidationIssues.Add(New InValidUnSubscribedOptionIssue(BusinessObject, PropertyName))
                Else
                    ' Removal uses the same PropertyName, so clearing one property's issue leaves
                    ' issues raised for other properties in place.
                    BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject, PropertyName))
                End If
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InvalidDeliveryMethodIssue
        Inherits IssueBase

        ''' <summary>
        ''' Uses the one-argument base constructor, so no property name is attached and the key ends
        ''' with an empty suffix.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject)
            MyBase.Severity = IssueSeverityEnum.Error
            MyBase.ResponseRequired = False
            MyBase.Caption = "Invalid Delivery Method for customer  Issue"
            MyBase.Message = "The delivery method chosen for the customer does not exists or is invalid."
        End Sub

        ''' <summary>
        ''' The trailing colon with nothing after it keeps the same three-part shape as keys that do
        ''' carry a suffix.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidDeliveryMethodIssue).FullName)
        End Function
        ''' <summary>
        ''' Guarded against a Nothing BusinessObject, like the Assert above.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If BusinessObject IsNot Nothing Then
                If Expression Then
                    BusinessObject.ValidationIssues.Add(New InvalidDeliveryMethodIssue(BusinessObject))
                Else
                    ' Remove is called only when Contains reports the key, so an absent entry is
                    ' skipped. Both calls rebuild the same key string from the same Guid.
                    If BusinessObject.ValidationIssues.Contains(GetKey(BusinessObject)) Then
                        BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
                    End If
                End If
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InValidPreferredCommunicationSeqIssue
        Inherits IssueBase

        ''' <summary>
        ''' PreferredCommId serves three purposes: the property name given to the base, the suffix
        ''' of the key, and the selector for the message below.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, PreferredCommId As String)
            MyBase.New(BusinessObject, PreferredCommId)
            MyBase.Severity = IssueSeverityEnum.Error
            MyBase.ResponseRequired = False
            MyBase.Caption = "Invalid Preferred Communication Id Issue"
            ' Three codes have messages: EMAIL, FAX and DONOTCALLFLAG, each compared by
            ' StringsEqual. Any other code leaves Message as the base constructor set it.
            If (Common.Utilities.StringsEqual(PreferredCommId, "EMAIL")) Then
                MyBase.Message = "Invalid PreferredCommunicationSeq, when PreferredCommunicationMethodCode is EMAIL or EMAIL_AND_MAIL."
            ElseIf (Common.Utilities.StringsEqual(PreferredCommId, "FAX")) Then
                MyBase.Message = "Invalid PreferredCommunicationSeq, when PreferredCommunicationMethodCode is FAX."
            ElseIf (Common.Utilities.StringsEqual(PreferredCommId, "DONOTCALLFLAG")) Then
                MyBase.Message = "Communication DoNotCallFlag must be false, when CommunicationPurposeCode is PROMOTION."
            End If
        End Sub

        ''' <summary>
        ''' Example: GetKey(obj, "FAX") joins obj.Guid, the full type name and FAX with colons. An
        ''' EMAIL issue and a FAX issue on one object are therefore distinct entries.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject, PreferredCommId As String) As String
            Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(InValidPreferredCommunicationSeqIssue).FullName, PreferredCommId)
        End Function
        ''' <summary>
        ''' Raise and clear with the same PreferredCommId, since it is part of the key Remove
        ''' receives.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, PreferredCommId As String)
            If BusinessObject IsNot Nothing Then
                If Expression Then
                    BusinessObject.ValidationIssues.Add(New InValidPreferredCommunicationSeqIssue(BusinessObject, PreferredCommId))
                Else
                    BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject, PreferredCommId))
                End If
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InvalidCommunicationPurpose
        Inherits IssueBase

        ''' <summary>
        ''' Everything goes to the six-argument base constructor: an empty property name, Error
        ''' severity, Nothing, False, and the caller's message.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, Message As String)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, Message)
        End Sub

        ''' <summary>
        ''' Accepts Nothing. In that case the Guid part is empty, giving a key that starts with a
        ''' colon followed by the full type name and a trailing colon.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            If BusinessObject Is Nothing Then
                Return String.Format("{0}:{1}:", String.Empty, GetType(InvalidCommunicationPurpose).FullName)
            Else
                Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidCommunicationPurpose).FullName)
            End If
        End Function

        ''' <summary>
        ''' IsSolicitation and IsCanPlaceOrder only choose the message text. Whether the issue is
        ''' raised depends on Expression alone.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, IsSolicitation As Boolean, IsCanPlaceOrder As Boolean)
            If BusinessObject IsNot Nothing Then
                If Expression Then
                    Dim Message As String = String.Empty
                    ' IsSolicitation takes precedence when both flags are True. With both False,
                    ' the issue is still added, with an empty message.
                    If (IsSolicitation) Then
                        Message = "Communication Purpose cannot be PROMOTION, when customer is not allowed solicitation."
                    ElseIf (IsCanPlaceOrder) Then
                        Message = "Communication Purpose cannot be ORDER or INVOICE, when  customer can not place order."
                    End If
                    BusinessObject.ValidationIssues.Add(New InvalidCommunicationPurpose(BusinessObject, Message))
                Else
                    ' The key has no suffix, so removal clears the issue whichever message it was
                    ' raised with.
                    BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
                End If
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InValidSubsystem
        Inherits IssueBase

        ''' <summary>
        ''' Fixed text and Error severity, with no per-call message and no property name.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "In Valid Subsystem.")
        End Sub

        ''' <summary>
        ''' Same key shape as InvalidCommunicationPurpose, including the empty Guid part when
        ''' BusinessObject is Nothing.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            If BusinessObject Is Nothing Then
                Return String.Format("{0}:{1}:", String.Empty, GetType(InValidSubsystem).FullName)
            Else
                Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InValidSubsystem).FullName)
            End If
        End Function

        ''' <summary>
        ''' Returns early for a Nothing BusinessObject, so GetKey is only reached from here with a
        ''' real object and its Nothing branch is not used by this path.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If BusinessObject IsNot Nothing Then
                If Expression Then
                    BusinessObject.ValidationIssues.Add(New InValidSubsystem(BusinessObject))
                Else
                    BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
                End If
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InValidEmergencyContactFlag
        Inherits IssueBase

        ''' <summary>
        ''' Raised against the object as a whole rather than one property, so its key ends with an
        ''' empty suffix.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "InValidEmergencyContactFlag must be 'Y' when EmergencyName is mentioned.")
        End Sub

        ''' <summary>
        ''' A Nothing object yields a key with an empty Guid part instead of reading Guid.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            If BusinessObject Is Nothing Then
                Return String.Format("{0}:{1}:", String.Empty, GetType(InValidEmergencyContactFlag).FullName)
            Else
                Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InValidEmergencyContactFlag).FullName)
            End If
        End Function

        ''' <summary>
        ''' Add on True, remove by key on False, and no action at all for a Nothing object.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If BusinessObject IsNot Nothing Then
                If Expression Then
                    BusinessObject.ValidationIssues.Add(New InValidEmergencyContactFlag(BusinessObject))
                Else
                    BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
                End If
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InvalidOptionsInReceiptTypeCode
        Inherits IssueBase

        ''' <summary>
        ''' The base constructor receives a default message at Info severity, and a non-empty
        ''' Message then replaces it. Message.Length is read directly, so Message must not be
        ''' Nothing; pass an empty string to keep the default.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, Message As String)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Info, Nothing, False, "Invalid Options in Receipt Type code. Please contact system Administrator.")
            ' An empty string has length 0 and so keeps the default text.
            If (Message.Length > 0) Then
                MyBase.Message = Message
            End If
        End Sub

        ''' <summary>
        ''' Reads Guid with no Nothing check, so BusinessObject must be set.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidOptionsInReceiptTypeCode).FullName)
        End Function

        ''' <summary>
        ''' ValidationIssues is read without a Nothing check, so BusinessObject is required. The
        ''' optional Message defaults to an empty string, which keeps the constructor's default
        ''' text.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, Optional Message As String = "")
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InvalidOptionsInReceiptTypeCode(BusinessObject, Message))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    <Serializable()>
    <ValidationIssues.ValidationIssueOption(StandardResponseEnum.Yes, "Yes")>
    <ValidationIssues.ValidationIssueOption(StandardResponseEnum.No, "No")>
    <ValidationIssues.ValidationIssue(
        Name:="CusCommunicationPreferenceDetailsIssue",
        Caption:="Delete Communication Preference",
        Message:="This communication method is linked to a communication preference. Deleting this communication method will also delete the communication preference. Do you want to proceed?",
        Subsystem:="CUS")>
    Partial Public Class CusCommunicationPreferenceDetailsIssue
        Inherits YesNoIssue

        ''' <summary>
        ''' The caption, message, subsystem and Yes/No options of this issue come from the
        ''' attributes on the class. The code here only builds the key and asserts.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CusCommunicationPreferenceDetailsIssue).FullName)
        End Function

        ''' <summary>
        ''' On True, a new issue is built from BusinessObject alone. BusinessObject must not be
        ''' Nothing because ValidationIssues is read directly.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New CusCommunicationPreferenceDetailsIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InValidEmergencyLocationCodeIssue
        Inherits IssueBase

        ''' <summary>
        ''' Error severity with fixed text and no property name.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Emergency Communication Location Code for Emergency Contact does not exist. Please add valid Emergecy Location codes.")
        End Sub

        ''' <summary>
        ''' An empty Guid part stands in for a Nothing object, so no Guid is read in that case.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            If BusinessObject Is Nothing Then
                Return String.Format("{0}:{1}:", String.Empty, GetType(InValidEmergencyLocationCodeIssue).FullName)
            Else
                Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InValidEmergencyLocationCodeIssue).FullName)
            End If
        End Function

        ''' <summary>
        ''' Does nothing for a Nothing object; otherwise adds on True and removes by key on False.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If BusinessObject IsNot Nothing Then
                If Expression Then
                    BusinessObject.ValidationIssues.Add(New InValidEmergencyLocationCodeIssue(BusinessObject))
                Else
                    BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
                End If
            End If
        End Sub
    End Class
    <Serializable()>
    Public Class InvalidPriorityIssue
        Inherits IssueBase

        ''' <summary>
        ''' Priority arrives as text but is converted with CDbl, so it must be a numeric string. A
        ''' value CDbl cannot convert raises an exception before Message is set.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, Priority As String)
            MyBase.New(BusinessObject)
            MyBase.Severity = IssueSeverityEnum.Info
            MyBase.ResponseRequired = False
            MyBase.Caption = "Invalid Priority Issue"
            ' Any text CDbl reads as -1, such as "-1" or "-1.0", selects the sentence with no
            ' number. Example: Priority "3" gives "Invalid Priority entered. 3 already exists or
            ' Priority is out of sequence."
            If (CDbl(Priority) = -1) Then
                MyBase.Message = "Invalid Priority entered. Priority already exists or Priority is out of sequence."
            Else
                ' The original Priority text is embedded as written, not the converted number.
                MyBase.Message = "Invalid Priority entered. " + Priority + " already exists or Priority is out of sequence."
            End If
        End Sub

        ''' <summary>
        ''' The class defines no Assert, so this suffix-free key is what removing this issue by key
        ''' would use.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidPriorityIssue).FullName)
        End Function
    End Class

    <Serializable()>
    Public Class MultipleSalesTerritoryAssignmentIssue
        Inherits CustomerYesNoIssueBase

        ''' <summary>
        ''' Passes an empty string and Nothing to CustomerYesNoIssueBase, then sets caption and
        ''' message. The message asks the user to confirm keeping only the first territory.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, "", Nothing)
            MyBase.Caption = "Multiple Sales Territory Assignment Issue"
            MyBase.Message = "More than one sales territory was selected. Only the first one will be assigned. Proceed?"
        End Sub

        ''' <summary>
        ''' BusinessObject must not be Nothing, since Guid is read directly.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(MultipleSalesTerritoryAssignmentIssue).FullName)
        End Function

        ''' <summary>
        ''' Unguarded: a Nothing BusinessObject is not checked before ValidationIssues is read.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New MultipleSalesTerritoryAssignmentIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
    <Serializable()>
    Public Class SalesAssignmentTypeCodeIssue
        Inherits IssueBase

        ''' <summary>
        ''' Error severity with fixed text, attached to no property.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "Customer cannot have a combination of SALES_REP and SALES_TERRITORY Sales Assignment Codes.")
        End Sub

        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(SalesAssignmentTypeCodeIssue).FullName)
        End Function

        ''' <summary>
        ''' Expression True adds the issue and False removes it; BusinessObject must not be Nothing.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New SalesAssignmentTypeCodeIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    <Serializable()>
    Partial Public Class IsValidPrimaryRelationShip
        Inherits CustomerYesNoIssueBase
        ''' <summary>
        ''' The key has no suffix, so the message passed to Assert does not affect which entry
        ''' Remove targets.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(IsValidPrimaryRelationShip).FullName)
        End Function
        ''' <summary>
        ''' The caller's strMessage is handed to the issue's constructor together with
        ''' BusinessObject, so the text shown is chosen per call.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, strMessage As String)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New IsValidPrimaryRelationShip(BusinessObject, strMessage))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class


    <Serializable()>
    Partial Public Class IsCustomerSave
        Inherits CustomerYesNoIssueBase
        ''' <summary>
        ''' Same suffix-free key pattern, so one key covers every message this issue is raised with.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(IsCustomerSave).FullName)
        End Function
        ''' <summary>
        ''' Builds the issue from BusinessObject and the caller's strMessage on True, and removes by
        ''' key on False.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, strMessage As String)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New IsCustomerSave(BusinessObject, strMessage))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
    <Serializable()>
    Public Class AlreadyRegistered
        Inherits IssueBase
        ''' <summary>
        ''' The message text comes entirely from the caller, with Error severity and no property
        ''' name.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, strMessage As String)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, strMessage)
        End Sub
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(AlreadyRegistered).FullName)
        End Function
        ''' <summary>
        ''' Raising again with a different strMessage still uses the same key, since the key ignores
        ''' the message.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, strMessage As String)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New AlreadyRegistered(BusinessObject, strMessage))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
    <Serializable()>
    Public Class WalkerRegisteredAsTeam
        Inherits IssueBase
        ''' <summary>
        ''' Error severity; the caller supplies the text.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, strMessage As String)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, strMessage)
        End Sub
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(WalkerRegisteredAsTeam).FullName)
        End Function
        ''' <summary>
        ''' Adds on True and removes by the suffix-free key on False; BusinessObject must be set.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, strMessage As String)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New WalkerRegisteredAsTeam(BusinessObject, strMessage))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
    <Serializable()>
    Public Class IsPasswordCorrect
        Inherits IssueBase
        ''' <summary>
        ''' Error issue whose whole message is the caller's strMessage.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, strMessage As String)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, strMessage)
        End Sub
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(IsPasswordCorrect).FullName)
        End Function
        ''' <summary>
        ''' The message does not enter the key, so False clears the issue whatever text it carried.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, strMessage As String)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New IsPasswordCorrect(BusinessObject, strMessage))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InValidMergeColumn
        Inherits IssueBase

        ''' <summary>
        ''' Stores whatever message Assert composed; the constructor adds no text of its own.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, Message As String)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, Message)
        End Sub

        ''' <summary>
        ''' Tolerates Nothing by leaving the Guid part of the key empty.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            If BusinessObject Is Nothing Then
                Return String.Format("{0}:{1}:", String.Empty, GetType(InValidMergeColumn).FullName)
            Else
                Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InValidMergeColumn).FullName)
            End If
        End Function

        ''' <summary>
        ''' strColumnNames is inserted verbatim into the message, and nothing happens for a Nothing
        ''' object.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, strColumnNames As String)
            If BusinessObject IsNot Nothing Then
                If Expression Then
                    Dim Message As String = String.Empty
                    ' Example: strColumnNames "NAME, PHONE" produces "Cannot define columns (NAME,
                    ' PHONE) of CUSTOMER table in Duplicate Customer setup."
                    Message = "Cannot define columns (" + strColumnNames + ") of CUSTOMER table in Duplicate Customer setup."
                    BusinessObject.ValidationIssues.Add(New InValidMergeColumn(BusinessObject, Message))
                Else
                    BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
                End If
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class CustomerProductCannotDeleteIssue
        Inherits IssueBase

        ''' <summary>
        ''' Error severity with a fixed message and no property name.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Cannot delete this record since it is referenced in orders.")
        End Sub

        ''' <summary>
        ''' Same Nothing-tolerant key as the other guarded issues.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            If BusinessObject Is Nothing Then
                Return String.Format("{0}:{1}:", String.Empty, GetType(CustomerProductCannotDeleteIssue).FullName)
            Else
                Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CustomerProductCannotDeleteIssue).FullName)
            End If
        End Function

        ''' <summary>
        ''' Skips everything for a Nothing object.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If BusinessObject IsNot Nothing Then
                If Expression Then
                    BusinessObject.ValidationIssues.Add(New CustomerProductCannotDeleteIssue(BusinessObject))
                Else
                    BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
                End If
            End If
        End Sub
    End Class


    <Serializable()>
    Public Class CustomerCannotbeSavedIssue
        Inherits IssueBase

        ''' <summary>
        ''' BusinessObject is passed ByRef here and in GetKey and Assert. None of these methods
        ''' assigns to it, so the caller's variable still refers to the same object afterwards.
        ''' </summary>
        Public Sub New(ByRef BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "Duplicate customer cannot be modified.")


        End Sub


        ''' <summary>
        ''' Guid is read directly, so the object must be set.
        ''' </summary>
        Public Overloads Shared Function GetKey(ByRef BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CustomerCannotbeSavedIssue).FullName)
        End Function


        ''' <summary>
        ''' No Nothing check before ValidationIssues is read; adds on True and removes by key on
        ''' False.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, ByRef BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New CustomerCannotbeSavedIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class


    <Serializable()>
    Public Class InvalidStartEndDateIssue
        Inherits IssueBase

        ''' <summary>
        ''' Error severity with fixed text covering either date.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "Invalid Begin or End Date.")


        End Sub


        ''' <summary>
        ''' A Nothing object gives a key with an empty Guid part.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            If BusinessObject Is Nothing Then
                Return String.Format("{0}:{1}:", String.Empty, GetType(InvalidStartEndDateIssue).FullName)
            Else
                Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidStartEndDateIssue).FullName)
            End If
        End Function


        ''' <summary>
        ''' Returns without effect when BusinessObject is Nothing.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If BusinessObject IsNot Nothing Then
                If Expression Then
                    BusinessObject.ValidationIssues.Add(New InvalidStartEndDateIssue(BusinessObject))
                Else
                    BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
                End If
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InvalidAvailabilityDateIssue
        Inherits IssueBase

        ''' <summary>
        ''' Error severity with fixed text, attached to the object rather than a property.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "A schedule exists beyond these availability days. Please check the schedules and update accordingly.")


        End Sub


        ''' <summary>
        ''' Nothing-tolerant key, same shape as the other date issue above.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            If BusinessObject Is Nothing Then
                Return String.Format("{0}:{1}:", String.Empty, GetType(InvalidAvailabilityDateIssue).FullName)
            Else
                Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidAvailabilityDateIssue).FullName)
            End If
        End Function


        ''' <summary>
        ''' Add on True, remove by key on False, and no effect for a Nothing object.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If BusinessObject IsNot Nothing Then
                If Expression Then
                    BusinessObject.ValidationIssues.Add(New InvalidAvailabilityDateIssue(BusinessObject))
                Else
                    BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
                End If
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class ApplicationParameterSSNFormatIssue
        Inherits IssueBase

        ''' <summary>
        ''' Info severity, unlike most issues here. The fixed message states that values other than
        ''' FULL and LAST_FOUR are treated as FULL.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Info, Nothing, False, "Invalid value for SSN_FORMAT application parameter. Valid values are FULL and LAST_FOUR.Any other value will be treated as FULL.")


        End Sub


        ''' <summary>
        ''' Guid is read directly, so the object must be set.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(ApplicationParameterSSNFormatIssue).FullName)
        End Function

        ''' <summary>
        ''' Unguarded add-or-remove on the object's ValidationIssues.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New ApplicationParameterSSNFormatIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InvalidNameCredentialsIssue
        Inherits IssueBase
        ''' <summary>
        ''' Error severity, and the text comes from the caller.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject, strMessage As String)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, strMessage)
        End Sub
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidNameCredentialsIssue).FullName)
        End Function
        ''' <summary>
        ''' strMessage only shapes the text; the key stays the same for every message.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, strMessage As String)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InvalidNameCredentialsIssue(BusinessObject, strMessage))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
    <Serializable()>
    Partial Public Class AnotherCommitteeExistWithSamePrirityIssue
        Inherits CustomerYesNoIssueBase
        ''' <summary>
        ''' The key does not include the priority, so issues raised for different priorities on one
        ''' object share one key.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(AnotherCommitteeExistWithSamePrirityIssue).FullName)
        End Function
        ''' <summary>
        ''' Passes the integer priority, not a message, to the issue's constructor.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, intPriority As Integer)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New AnotherCommitteeExistWithSamePrirityIssue(BusinessObject, intPriority))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
    <Serializable()>
    Partial Public Class MarkLinkedAddressAsBadIssue
        Inherits CustomerYesNoIssueBase
        ''' <summary>
        ''' Suffix-free key; BusinessObject must not be Nothing.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(MarkLinkedAddressAsBadIssue).FullName)
        End Function
        ''' <summary>
        ''' The caller's strMessage goes to the constructor, and False removes by the shared key.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, strMessage As String)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New MarkLinkedAddressAsBadIssue(BusinessObject, strMessage))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

    <Serializable()>
    Public Class InvalidSSNIssue
        Inherits IssueBase

        ''' <summary>
        ''' Error severity with a fixed message asking for numeric input only.
        ''' </summary>
        Public Sub New(BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "The value is not valid for SSN. Enter numeric values only.")


        End Sub


        ''' <summary>
        ''' Guid is read directly, so BusinessObject must be set.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidSSNIssue).FullName)
        End Function

        ''' <summary>
        ''' Adds on True and removes by key on False, with no Nothing check.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InvalidSSNIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
    <Serializable()>
    Partial Public Class DuplicateMatchFunctionActiveIssue
        Inherits YesNoIssue
        ''' <summary>
        ''' Derives from YesNoIssue, like CusCommunicationPreferenceDetailsIssue, and uses the same
        ''' suffix-free key shape.
        ''' </summary>
        Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(DuplicateMatchFunctionActiveIssue).FullName)
        End Function
        ''' <summary>
        ''' On True, the issue is built from BusinessObject alone; BusinessObject must not be
        ''' Nothing.
        ''' </summary>
        Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New DuplicateMatchFunctionActiveIssue(BusinessObject))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class
End Namespace
