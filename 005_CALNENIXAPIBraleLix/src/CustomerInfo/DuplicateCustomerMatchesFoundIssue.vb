' Yes/no issue raised when registration finds possible duplicate customers, asking whether to
' register a new customer anyway. Attributes declare its name, caption, message, subsystem and
' Yes/No options. It holds the matching customer IDs and a writable customer ID to be used.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core.ValidationIssues

Namespace CustomerInfo
   <Serializable()> _
   <ValidationIssue(Name:="DuplicateCustomerMatchesFoundIssue", Caption:="Duplicate Customer Issue", Message:="When customer registers, system identifies him as a duplicate customer. Do you still want to register him as a new customer?", Subsystem:="CUS")>
   <ValidationIssueOption(StandardResponseEnum.Yes, "Yes")>
   <ValidationIssueOption(StandardResponseEnum.No, "No")>
   Partial Public Class DuplicateCustomerMatchesFoundIssue
      Inherits CustomerYesNoIssueBase

      ''' <summary>
      ''' The matching customer IDs as one string, as passed to Add.
      ''' </summary>
      Private _DuplicateCustomerIds As String

      ''' <summary>
      ''' Set through CutomerIdToBeUsed; Add does not assign it.
      ''' </summary>
      Private _CutomerIdToBeUsed As String

      Private _CheckDuplicateHousehold As Boolean


      Public Shared Function GetKey(BusinessObject As ICustomer) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(DuplicateCustomerMatchesFoundIssue).FullName)

      End Function

      ''' <summary>
      ''' Never removes an issue, and tests Contains with the literal issue name. If that entry is
      ''' present, nothing is added; otherwise a new issue is built from the object cast to
      ''' ICustomer, the ID string and the message, and then added. An object that does not
      ''' implement ICustomer makes the DirectCast throw.
      ''' </summary>
      Public Shared Sub Add(ByVal oBusinessObject As IBusinessObject, ByVal pstrDupCustomerIds As String, ByVal strMessage As String)
         Dim bNewIssue = False
         Dim oDuplicateCustomerMatchesFoundIssue As DuplicateCustomerMatchesFoundIssue = Nothing

         If oBusinessObject.ValidationIssues.Contains("DuplicateCustomerMatchesFoundIssue") Then
            bNewIssue = True
         Else
            oDuplicateCustomerMatchesFoundIssue = New DuplicateCustomerMatchesFoundIssue(DirectCast(oBusinessObject, ICustomer), pstrDupCustomerIds, strMessage)
         End If

         If bNewIssue = False Then
            oBusinessObject.ValidationIssues.Add(oDuplicateCustomerMatchesFoundIssue)
         End If


      End Sub


      Public ReadOnly Property DuplicateCustomerIds() As String
         Get
            Return _DuplicateCustomerIds
         End Get
      End Property

      Public Property CutomerIdToBeUsed() As String
         Get
            Return _CutomerIdToBeUsed
         End Get
         Set(ByVal Value As String)
            _CutomerIdToBeUsed = Value
         End Set
      End Property

      Public ReadOnly Property CheckDuplicateHousehold() As Boolean
         Get
            Return _CheckDuplicateHousehold
         End Get
      End Property


   End Class


End Namespace
