' Raises one collection-level error telling the user to check new or changed relationships for
' duplicates and primary flags, and clears it again. The issue is stored on the collection's
' ValidationIssues, not on any single relationship, and is created with no business object.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    <Serializable()>
    Public Class InvalidCustomerRelationshipIssue
        Inherits IssueBase
        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Initializes a new instance of the InvalidCustomerRelationshipIssue class
        ''' </summary>
        ''' -------------------------------------------------------------------------
        Sub New(ByVal BusinessObjects As CALNENIX.API.Core.IBusinessObjectCollection)
            MyBase.New(Nothing, "", IssueSeverityEnum.Error, Nothing, False, "Check the new or modified relationships for duplicate relationship, primary employer, primary contact or primary family contact.")
        End Sub

        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Returns the unique key associated with this issue
        ''' </summary>
        ''' -------------------------------------------------------------------------
        Public Overloads Shared Function GetKey(BusinessObjects As CALNENIX.API.Core.IBusinessObjectCollection) As String
            ' The key has an empty first part and does not depend on the argument, so every
            ' collection yields the same ":<full type name>:" key.
            Return String.Format("{0}:{1}:", "", GetType(InvalidCustomerRelationshipIssue).FullName)
        End Function

        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Adds or removes this issue from the collection
        ''' </summary>
        ''' -------------------------------------------------------------------------
        Public Shared Sub Assert(Expression As Boolean, ByVal BusinessObjectCollection As CALNENIX.API.Core.IBusinessObjectCollection)
            Dim key As String = GetKey(BusinessObjectCollection)
            ' A Nothing collection makes Assert do nothing in either branch.
            If BusinessObjectCollection IsNot Nothing Then
                If Expression Then
                    BusinessObjectCollection.ValidationIssues.Add(New InvalidCustomerRelationshipIssue(BusinessObjectCollection))
                Else
                    ' Walks from the last index down to zero so that removing an entry does not
                    ' shift the indices still to be visited. With three issues it checks 2, 1,
                    ' then 0.
                    For i As Integer = BusinessObjectCollection.ValidationIssues.Count - 1 To 0 Step -1
                        ' Matching is by substring, so every key containing the class name is
                        ' removed in this one pass.
                        If BusinessObjectCollection.ValidationIssues.Item(i).Key.Contains("InvalidCustomerRelationshipIssue") Then
                            BusinessObjectCollection.ValidationIssues.Remove(BusinessObjectCollection.ValidationIssues.Item(i).Key)
                        End If
                    Next
                End If
            End If
        End Sub
    End Class

End Namespace
