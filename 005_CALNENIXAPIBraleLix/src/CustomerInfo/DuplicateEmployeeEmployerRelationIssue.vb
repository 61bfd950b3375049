Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    ''' <summary>
    ''' Indicates a duplicate employee employer relation.
    ''' </summary>
    <Serializable()>
    Public Class DuplicateEmployeeEmployerRelationIssue
        Inherits IssueBase

        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Initializes a new instance of the DuplicateEmployeeEmployerRelationIssue class
        ''' </summary>
        ''' <param name="BusinessObject">Business object to which the issue applies</param>
        ''' -------------------------------------------------------------------------
        Sub New(ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail)
            ' Takes an address detail, not a relationship, yet passes "CUS" and 31 just like
            ' DuplicateCustomerRelationshipIssue.
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "CUS", 31)
        End Sub


        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Returns the unique key associated with this issue
        ''' </summary>
        ''' <param name="BusinessObject">Business object to which the issue applies</param>
        ''' <returns>Key</returns>
        ''' -------------------------------------------------------------------------
        Public Overloads Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail) As String
            ' The key is the address detail's Guid, the type's full name and a trailing colon,
            ' giving one key per address detail.
            Return String.Format("{0}:{1}:", CType(BusinessObject, IBusinessObject).Guid, GetType(DuplicateEmployeeEmployerRelationIssue).FullName)
        End Function

        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Adds or removes this issue from the collection
        ''' </summary>
        ''' <param name="Expression">When true, adds the issue. When false, removes the issue.</param>
        ''' <param name="BusinessObject">Business object to which the issue applies</param>
        ''' -------------------------------------------------------------------------
        Public Shared Sub Assert(Expression As Boolean, ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail)
            ' Works on the address detail's own ValidationIssues instead of a passed collection,
            ' so Add and Remove always reach the same list.
            If Expression Then
                CType(BusinessObject, IBusinessObject).ValidationIssues.Add(New DuplicateEmployeeEmployerRelationIssue(BusinessObject))
            Else
                CType(BusinessObject, IBusinessObject).ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

End Namespace
