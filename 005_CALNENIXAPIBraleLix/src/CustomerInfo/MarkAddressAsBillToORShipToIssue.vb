' Asks the user, as a yes/no question, to confirm that marking this address as the default bill-to
' or ship-to will unmark the previous default. The attributes carry the question text and options.
' GetKey and Assert tie each raised question to one address detail and one of the two kinds.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    <CALNENIX.API.Core.ValidationIssues.ValidationIssue(Name:="MarkAddressAsBillToORShipToIssue",
                                                     Message:="When customer selects a different address to be the default Bill To or Ship To address, it will unmark the previous default address. Do you want to allow this change?",
                                                     Subsystem:="CUS",
                                                     Caption:="Change Default Bill/Ship Address")>
    <CALNENIX.API.Core.ValidationIssues.ValidationIssueOption(StandardResponseEnum.No, "No")>
    <CALNENIX.API.Core.ValidationIssues.ValidationIssueOption(StandardResponseEnum.Yes, "Yes")>
    <Serializable()>
    Partial Public Class MarkAddressAsBillToORShipToIssue
        Inherits CustomerYesNoIssueBase

        Public Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail,
                                      Optional ChangeToBillTo As Boolean = False,
                                      Optional ChangeToShipTo As Boolean = False) As String
            ' The third part depends only on ChangeToBillTo: True gives "Bill To", and False gives
            ' "Ship To" whatever ChangeToShipTo holds. Example: Guid G with ChangeToBillTo True
            ' yields "G:<full type name>:Bill To".
            Return String.Format("{0}:{1}:{2}", DirectCast(BusinessObject, IBusinessObject).Guid,
                                    GetType(MarkAddressAsBillToORShipToIssue).FullName,
                                                IIf(ChangeToBillTo, "Bill To", "Ship To"))
        End Function

        Public Shared Sub Assert(Expression As Boolean,
                                 ByVal IssuesCollection As CALNENIX.API.Core.Validation.IIssuesCollection,
                                 ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail,
                                 Optional ChangeToBillTo As Boolean = False,
                                 Optional ChangeToShipTo As Boolean = False)
            If Expression Then
                ' The same Bill To or Ship To label and the bill-to flag are handed to the
                ' constructor.
                IssuesCollection.Add(New MarkAddressAsBillToORShipToIssue(BusinessObject,
                                                                     IIf(ChangeToBillTo, "Bill To", "Ship To"),
                                                                     ChangeToBillTo))
            Else
                ' To clear a question, the caller must pass the same ChangeToBillTo value used
                ' when raising it, or the key differs.
                IssuesCollection.Remove(GetKey(BusinessObject, ChangeToBillTo, ChangeToShipTo))
            End If
        End Sub

    End Class

End Namespace
