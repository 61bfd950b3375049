' Informational issue noting that a duplicate customer was chosen so work can continue. It keeps
' that customer's ID, and Assert adds or removes the issue on the business object's own
' ValidationIssues.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo

   <Serializable()> _
   Public Class DuplicateCustomerSelectedIssue
      Inherits IssueBase


      Public Sub New(BusinessObject As ICustomer, pStrDupCustomerId As String)
         ' Informational severity with fixed text; the chosen ID is kept in a settable property.
         MyBase.New(BusinessObject, "", IssueSeverityEnum.Informational, Nothing, False, "Duplicate customer selected to continue.")
         _DuplicateCustomerId = pStrDupCustomerId
      End Sub

      Private _DuplicateCustomerId As String = ""
      Public Property DuplicateCustomerId() As String
         Get
            Return _DuplicateCustomerId
         End Get
         Set(ByVal value As String)
            _DuplicateCustomerId = value
         End Set
      End Property


      Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(DuplicateCustomerSelectedIssue).FullName)

      End Function

      ''' <summary>
      ''' The duplicate ID is used only when adding; removal goes by the object's Guid-based key, so
      ''' the ID passed on a false call has no effect.
      ''' </summary>
      Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, ByVal pStrDupCustomerId As String)
         If Expression = True Then
            ' True branch
            BusinessObject.ValidationIssues.Add(New DuplicateCustomerSelectedIssue(BusinessObject, pStrDupCustomerId))
         Else
            ' False branch
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
         End If


      End Sub

   End Class

End Namespace
