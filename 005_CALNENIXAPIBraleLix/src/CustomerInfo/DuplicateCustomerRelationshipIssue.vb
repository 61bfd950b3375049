Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    ''' <summary>
    ''' <para>Indicates a duplicate relationship. </para>
    ''' </summary>
    ''' <remarks>
    ''' <para>This is raised when the customer selects a duplicate relationship for this customer.</para>
    ''' </remarks>
    <Serializable()>
    Public Class DuplicateCustomerRelationshipIssue
        Inherits IssueBase

        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Initializes a new instance of the DuplicateCustomerRelationshipIssue class.
        ''' </summary>
        ''' <param name="BusinessObject">Business object to which the issue applies.</param>
        ''' -------------------------------------------------------------------------
        Sub New(ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerRelationship)
            ' Error severity with "CUS" and 31. This is the same pair that
            ' DuplicateEmployeeEmployerRelationIssue passes.
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "CUS", 31)
        End Sub


        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Returns the unique key associated with this issue.
        ''' </summary>
        ''' <param name="BusinessObject">Business object to which the issue applies.</param>
        ''' <returns>Key</returns>
        ''' -------------------------------------------------------------------------
        Public Overloads Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerRelationship) As String
            ' The relationship is cast to IBusinessObject to reach its Guid. Nothing follows the
            ' type name, so every duplicate found on one relationship shares a single key.
            Return String.Format("{0}:{1}:", CType(BusinessObject, IBusinessObject).Guid, GetType(DuplicateCustomerRelationshipIssue).FullName)
        End Function

        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Adds or removes this issue from the collection
        ''' </summary>
        ''' <param name="Expression">When true, adds the issue. When false, removes the issue.</param>
        ''' <param name="IssuesCollection">Validation issues collection to add onto.</param>
        ''' <param name="BusinessObject">Business object to which the issue applies.</param>
        ''' -------------------------------------------------------------------------
        Public Shared Sub Assert(Expression As Boolean, ByVal IssuesCollection As CALNENIX.API.Core.Validation.IIssuesCollection, ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerRelationship)
            ' The caller picks the collection. Remove only searches the collection it is given, so
            ' it has to be the same collection the issue was added to.
            If Expression Then
                IssuesCollection.Add(New DuplicateCustomerRelationshipIssue(BusinessObject))
            Else
                IssuesCollection.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

End Namespace
