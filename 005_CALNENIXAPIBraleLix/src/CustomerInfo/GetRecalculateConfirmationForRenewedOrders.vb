' Warning that asks whether proforma orders renewed for a customer should be recalculated. It
' attaches to a business object collection's ValidationIssues rather than to a single object, with
' Yes as the default response and No as the alternative.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation


Namespace CustomerInfo

   <Serializable()> _
   Public Class GetRecalculateConfirmationForRenewedOrders
      Inherits IssueBase


      Public Sub New(ByVal BusinessObjectCollection As IBusinessObjectCollection)
         ' No business object is passed to the base; the collection is tied to the issue only when
         ' Assert adds it to that collection's ValidationIssues.
         MyBase.New(Nothing)
         Severity = IssueSeverityEnum.Warning
         ResponseRequired = True
         Caption = "Confirmation for recalculation of proforma order Issue"
         Message = "There are renewed Proforma order for this customer. " & _
                   "Do you wish to recalculate the order for this customer?"

         Responses.Add(New IssueResponse(StandardResponseEnum.Yes, Nothing, "Recalcualte order to reflect changes to basis history of this customer"))
         ' The default is set after Yes is added and before No, so the lookup finds the Yes entry
         ' already in Responses.
         Responses.DefaultResponse = Responses(StandardResponseEnum.Yes)
         Responses.Add(New IssueResponse(StandardResponseEnum.No, Nothing, "Do not realculate order at this time."))
      End Sub

      ''' <summary>
      ''' This method creates the orders issue key.
      ''' </summary>
      Public Shared Function GetKey(BusinessObjectCollection As IBusinessObjectCollection) As String
         ' Built from the type name alone, so every collection yields the same key.
         Return String.Format("{0}:{1}:", "", GetType(GetRecalculateConfirmationForRenewedOrders).FullName)
      End Function
      ''' <summary>
      ''' This method adds the orders issue to the orders collection's validation issues.
      ''' </summary>
      Public Shared Sub Assert(Expression As Boolean, BusinessObjectCollection As IBusinessObjectCollection)

         Dim strKey As String = GetKey(BusinessObjectCollection)

         ' A collection that is Nothing is skipped in both branches; the key is computed first
         ' regardless.
         If BusinessObjectCollection Is Nothing = False Then
            ' A true expression adds a new issue on every call.
            If Expression = True Then
               BusinessObjectCollection.ValidationIssues.Add(New GetRecalculateConfirmationForRenewedOrders(BusinessObjectCollection))
            Else
               If BusinessObjectCollection.ValidationIssues.Contains(strKey) Then
                  BusinessObjectCollection.ValidationIssues.Remove(strKey)
               End If
            End If
         End If

      End Sub
   End Class


End Namespace
