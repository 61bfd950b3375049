' Builds customer-data issues by calling a base constructor in one of three forms. The first
' passes the object alone; the second passes the object with a key part and a value; the third
' passes the object with key, severity, property name, a flag, a format string and its arguments.
' Several constructors of the first two forms then set Caption and Message themselves, mostly as a
' question for the user to confirm. Those of the third form hand the text to the base and set
' nothing afterwards.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.RemotingMessages.Components.AddressValidation

' The constructors of the customer issues whose other part declares none. Each files its issue under the
' key its GetKey builds; a class with a ValidationIssue attribute takes its caption and message from it.
Namespace CustomerInfo

    Partial Public Class AddressValidationIssue
        ''' <summary>
        ''' The address the user entered could not be validated as it is: the issue shows the address the
        ''' validation service returned beside it and asks whether to take it.
        ''' </summary>
        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal cusAddressId As String, ByVal errorDescr As String, ByVal preMessage As String, ByVal oResponse As ValidateAddressResponse, ByVal Key As String)
            ' The key comes from the caller and the address id goes to the base beside it, whereas
            ' most constructors here pass an empty key part.
            MyBase.New(BusinessObject, Key, cusAddressId)
            Caption = "Address Validation"
            ' String.Concat treats Nothing as empty, so a missing preMessage leaves just the error
            ' text. For example, "Please check: " and "Street not found" give "Please check:
            ' Street not found".
            Message = String.Concat(preMessage, errorDescr)
            ' Without a service response, the System* address fields keep their defaults and only
            ' the exception message below is set.
            If oResponse IsNot Nothing Then
                SystemAddress1 = oResponse.AddressLine1
                SystemAddress2 = oResponse.AddressLine2
                SystemAddress3 = oResponse.AddressLine3
                SystemAddress4 = oResponse.AddressLine4
                SystemAddressCity = oResponse.City
                SystemAddressState = oResponse.State
                SystemAddressPostalCode = oResponse.PostalCode
                SystemAddressPostalErrorCode = oResponse.PostalErrorCode
                SystemAddressPostalErrorDescr = oResponse.PostalErrorDescription
            End If
            ' The error description is stored on its own as well as inside Message, whether or not
            ' a response came back.
            SystemAddressExceptionMessage = errorDescr
        End Sub
    End Class

    Partial Public Class AnotherCommitteeExistWithSamePrirityIssue
        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal intPriority As Integer)
            MyBase.New(BusinessObject, "", Nothing)
            Caption = "Committee Priority"
            ' The priority appears only in the text. For example, 2 gives "Another committee
            ' already has priority 2. Do you want to give this committee the same priority?"
            Message = String.Format("Another committee already has priority {0}. Do you want to give this committee the same priority?", intPriority)
        End Sub
    End Class

    Partial Public Class CanNotEndPrimaryConstituentRoleIssue
        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject)
            Caption = "Primary Constituent Role"
            Message = "This is the primary constituent role of the household. Do you want to end it?"
        End Sub
    End Class

    Partial Public Class CannotTerminateIssue
        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject)
            Caption = "Terminate"
            Message = "The record has dependent records that stay active. Do you want to terminate it?"
        End Sub
    End Class

    Partial Public Class CommunicationRecordAlreadyExistsIssue
        Public Sub New(ByVal BusinessObject As ICustomerCommunication)
            ' Uses the long base form: empty key, Error severity, no property name, False, then a
            ' message without placeholders, so no format arguments follow.
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "A communication record of this type and location already exists for the customer.")
        End Sub
    End Class

    Partial Public Class CreateMultipleLinksToPrimaryAddressIssue
        Public Sub New(ByVal BusinessObject As ICustomerAddressDetail, ByVal CompanyMasterCustomerID As String, ByVal CompanySubCustomerID As Integer, ByVal CompanyLabelName As String)
            MyBase.New(BusinessObject, "", Nothing)
            Caption = "Link To Primary Address"
            ' The format order is label name, then master id and sub id joined by a hyphen. For
            ' example, "ABC", "000123" and 0 give "ABC (000123-0)".
            Message = String.Format("The primary address of {0} ({1}-{2}) is already linked. Do you want to link it again?", CompanyLabelName, CompanyMasterCustomerID, CompanySubCustomerID)
        End Sub
    End Class

    Partial Public Class CusCommunicationPreferenceDetailsIssue
        Public Sub New(ByVal BusinessObject As IBusinessObject)
            ' Sets neither Caption nor Message, so both keep what the base constructor set.
            MyBase.New(BusinessObject)
        End Sub
    End Class

    Partial Public Class CustomerAttributeCannotBeSetIssue
        Public Sub New(ByVal BusinessObject As ICustomer, ByVal AttributeName As String)
            ' AttributeName serves as the key part, the property name and the {0} argument. For
            ' example, "Title" gives "Title cannot be set for this customer."
            MyBase.New(BusinessObject, AttributeName, IssueSeverityEnum.Error, AttributeName, False, "{0} cannot be set for this customer.", AttributeName)
        End Sub
    End Class

    Partial Public Class CustomerIDIsAlreadyAssignedToAnotherCustomerIssue
        Public Sub New(ByVal BusinessObject As ICustomer)
            ' The id is read from the customer before the base runs, so a Nothing BusinessObject
            ' fails here.
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "The customer id {0} is already assigned to another customer.", BusinessObject.MasterCustomerId)
        End Sub
    End Class

    Partial Public Class CustomerIDIsNotAValidCompanyIssue
        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal CompanyMasterCustomerID As String, ByVal CompanySubCustomerID As Integer)
            ' Master and sub id fill {0} and {1}, so "000123" and 2 give "000123-2 is not a valid
            ' company."
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "{0}-{1} is not a valid company.", CompanyMasterCustomerID, CompanySubCustomerID)
        End Sub
    End Class

    Partial Public Class CustomerIDIsNotAValidCustomerIssue
        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal MasterCustomerID As String, ByVal SubCustomerID As Integer)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "{0}-{1} is not a valid customer.", MasterCustomerID, SubCustomerID)
        End Sub
    End Class

    Partial Public Class DissolveHouseholdConfirmationIssue
        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject)
            Caption = "Dissolve Household"
            Message = "Do you want to dissolve the household?"
        End Sub
    End Class

    Partial Public Class DuplicateCustomerMatchesFoundIssue
        Public Sub New(ByVal BusinessObject As ICustomer, ByVal pstrDupCustomerIds As String, ByVal strMessage As String)
            MyBase.New(BusinessObject)
            ' The ids string is stored as given, without parsing, and a Nothing or empty
            ' strMessage keeps the base's message.
            _DuplicateCustomerIds = pstrDupCustomerIds
            If Not String.IsNullOrEmpty(strMessage) Then Message = strMessage
        End Sub
    End Class

    Partial Public Class DuplicateMatchFunctionActiveIssue
        Public Sub New(ByVal BusinessObject As IBusinessObject)
            MyBase.New(BusinessObject)
            Caption = "Duplicate Check"
            Message = "A duplicate match function is active. Do you want to save the customer anyway?"
        End Sub
    End Class

    Partial Public Class DuplicatePrimaryCommunicationMethodSpecifiedIssue
        Public Sub New(ByVal BusinessObject As ICustomerCommunication)
            MyBase.New(BusinessObject)
        End Sub
    End Class

    Partial Public Class IsCustomerSave
        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)
            ' The caller supplies the whole message. Unlike the constructors that test
            ' IsNullOrEmpty, this one stores a Nothing or empty strMessage as it is.
            MyBase.New(BusinessObject, "", Nothing)
            Caption = "Save Customer"
            Message = strMessage
        End Sub
    End Class

    Partial Public Class IsValidPrimaryRelationShip
        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)
            ' Same pattern as IsCustomerSave: empty key part, Nothing value, a fixed caption, and
            ' the caller's text as the message.
            MyBase.New(BusinessObject, "", Nothing)
            Caption = "Primary Relationship"
            Message = strMessage
        End Sub
    End Class

    Partial Public Class MarkAddressAsBillToORShipToIssue
        ''' <summary>
        ''' AddressType ("Bill To" or "Ship To") is the key part GetKey builds from the same choice.
        ''' </summary>
        Public Sub New(ByVal BusinessObject As ICustomerAddressDetail, ByVal AddressType As String, ByVal ChangeToBillTo As Boolean)
            ' ChangeToBillTo goes to the base in the value position that other constructors here
            ' fill with Nothing or an address id.
            MyBase.New(BusinessObject, AddressType, ChangeToBillTo)
        End Sub
    End Class

    Partial Public Class MarkLinkedAddressAsBadIssue
        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)
            MyBase.New(BusinessObject, "", Nothing)
            Caption = "Linked Address"
            Message = strMessage
        End Sub
    End Class

    Partial Public Class NoGoodPrimaryAddressFoundIssue
        Public Sub New(ByVal Customer As ICustomer)
            MyBase.New(Customer, String.Empty, IssueSeverityEnum.Error, Nothing, False, "The customer has no good primary address.")
        End Sub
    End Class

    Partial Public Class PrimaryFamilyContactAlreadyExistsIssue
        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal strLastFirstName As String, ByVal strOldPrimaryContactName As String, ByVal strNewPrimaryContactName As String, ByVal strPrimaryFamilyContactCaption As String)
            MyBase.New(BusinessObject, "", Nothing)
            ' The caller's caption becomes Caption and also fills {1} twice in the message. For
            ' example, old "P", caption "Head", family "F" and new "Q" give "P is the Head of F.
            ' Do you want to make Q the Head instead?"
            Caption = strPrimaryFamilyContactCaption
            Message = String.Format("{0} is the {1} of {2}. Do you want to make {3} the {1} instead?", strOldPrimaryContactName, strPrimaryFamilyContactCaption, strLastFirstName, strNewPrimaryContactName)
        End Sub
    End Class

    Partial Public Class PrimarySearchGroupNotFound
        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal CustomerName As String)
            ' CustomerName fills {0}, so "ABC" gives "No primary search group is found for ABC."
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "No primary search group is found for {0}.", CustomerName)
        End Sub
    End Class

    Partial Public Class UpdateJobTitleOnAddressesIssue
        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)
            MyBase.New(BusinessObject)
            ' The base message stays unless a non-empty one is given, the same as in the job title
            ' issue below.
            If Not String.IsNullOrEmpty(strMessage) Then Message = strMessage
        End Sub
    End Class

    Partial Public Class UpdatePrimaryJobTitleOnCustomerIssue
        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)
            MyBase.New(BusinessObject)
            If Not String.IsNullOrEmpty(strMessage) Then Message = strMessage
        End Sub
    End Class

    Partial Public Class UpdateSubCustomerStatusToReflectMasterCustomerStatusIssue
        Public Sub New(ByVal Customer As ICustomer)
            ' Takes the master customer, and the question it asks covers all of that customer's
            ' sub customers.
            MyBase.New(Customer)
            Caption = "Sub Customer Status"
            Message = "The status of the master customer changed. Do you want to give its sub customers the same status?"
        End Sub
    End Class

    Partial Public Class ValueShouldBeGreaterOrEqualIssue
        ''' <summary>
        ''' Value1 (such as "End Date") should be greater than or equal to Value2.
        ''' </summary>
        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal Value1 As String, ByVal Value2 As String)
            ' Value1 fills {0} and Value2 fills {1}, so "End Date" and "Start Date" give "End Date
            ' should be greater than or equal to Start Date."
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "{0} should be greater than or equal to {1}.", Value1, Value2)
        End Sub
    End Class

End Namespace
