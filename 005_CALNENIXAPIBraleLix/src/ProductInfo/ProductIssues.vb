' Defines three validation issues for product records, each an error-severity IssueBase tied to
' one business object: a bad date, an unsellable product or product group, and an out-of-range
' sort position. Each issue class builds its key from the object's Guid, its own full type name
' and a last part. The Assert helpers add a new issue to the object's ValidationIssues when the
' given condition holds and otherwise remove the issue under that key, so calling them after each
' change keeps the list current.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.Enumerations.ProductInfo

Namespace Global.CALNENIX.API.Base.ProductInfo

    ''' <summary>
    ''' A date of a product record is missing or out of order; one issue per kind of date fault.
    ''' </summary>
    <Serializable()>
    Public Class InvalidDateIssue
        Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal IssueType As ProductInfoEnumerations.InvalidDateissueType)
            ' The issue type's name is passed as the second argument, the same value GetKey puts
            ' last, and the message text comes from DateMessage.
            MyBase.New(BusinessObject, IssueType.ToString(), IssueSeverityEnum.Error, IssueType, False, DateMessage(IssueType))
        End Sub

        ''' <summary>
        ''' Two date faults have fixed texts; any other kind, say a value named X, yields "The date
        ''' is not valid (X)."
        ''' </summary>
        Private Shared Function DateMessage(ByVal IssueType As ProductInfoEnumerations.InvalidDateissueType) As String
            Select Case IssueType
                Case ProductInfoEnumerations.InvalidDateissueType.BeginDateMissing : Return "The begin date is required."
                Case ProductInfoEnumerations.InvalidDateissueType.EndBeforeBegin : Return "The end date must not be before the begin date."
                Case Else : Return String.Format("The date is not valid ({0}).", IssueType)
            End Select
        End Function

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject, ByVal IssueType As ProductInfoEnumerations.InvalidDateissueType) As String
            ' Example: Guid G with EndBeforeBegin gives
            ' "G:CALNENIX.API.Base.ProductInfo.InvalidDateIssue:EndBeforeBegin", so each kind of
            ' date fault is filed apart and can be raised or cleared alone.
            Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(InvalidDateIssue).FullName, IssueType)
        End Function

        ''' <summary>
        ''' Expression True means the fault is present; False clears only the issue of this one
        ''' kind.
        ''' </summary>
        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject, ByVal IssueType As ProductInfoEnumerations.InvalidDateissueType)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InvalidDateIssue(BusinessObject, IssueType))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject, IssueType))
            End If
        End Sub

    End Class

    ''' <summary>
    ''' No product that may be sold (valid, active, available) matches the product or product group given.
    ''' </summary>
    <Serializable()>
    Public Class InvalidProductIssue
        Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal ProductGroup As String)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, ProductGroup, False, "The product or product group {0} is not a valid product.", ProductGroup)
        End Sub

        ''' <summary>
        ''' The key leaves the product group out, so Remove clears the issue whatever group it
        ''' reported.
        ''' </summary>
        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidProductIssue).FullName)
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject, ByVal ProductGroup As String)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New InvalidProductIssue(BusinessObject, ProductGroup))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

    ''' <summary>
    ''' A record is moved to a sort position outside 1 to the number of records.
    ''' </summary>
    <Serializable()>
    Public Class InvalidSortNumberIssue
        Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal SortNumber As String)
            MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, SortNumber, False, "{0} is not a valid sort position.", SortNumber)
        End Sub

        Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidSortNumberIssue).FullName)
        End Function

    End Class

End Namespace
