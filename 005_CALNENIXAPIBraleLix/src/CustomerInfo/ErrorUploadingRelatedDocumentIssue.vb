Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    ''' <summary>
    ''' Error issue whose message is the caller's text, passed straight to the base.
    ''' </summary>
    <Serializable()>
    Public Class ErrorUploadingRelatedDocumentIssue
        Inherits IssueBase
        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Initializes a new instance of my class
        ''' </summary>
        ''' <param name="BusinessObject">Business object to which the issue applies.</param>
        ''' -------------------------------------------------------------------------
        Sub New(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject, ByVal ErrorMessage As String)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, ErrorMessage)
        End Sub
        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Returns the unique key associated with this issue
        ''' </summary>
        ''' <param name="BusinessObject">Business object to which the issue applies</param>
        ''' <returns>Key</returns>
        ''' -------------------------------------------------------------------------
        Public Overloads Shared Function GetKey(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject) As String
            ' The message is not part of the key. Upload failures with different texts on one
            ' object share a key, and one Remove clears the entry under it.
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(ErrorUploadingRelatedDocumentIssue).FullName)
        End Function
        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Adds or removes this issue from the issue collection based on the expression
        ''' </summary>
        ''' <param name="Expression">When true adds the issue. When false, removes the issue.</param>
        ''' <param name="BusinessObject">Business object to which the issue applies.</param>
        ''' -------------------------------------------------------------------------
        Public Shared Sub Assert(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject, Expression As Boolean, ByVal ErrorMessage As String)
            ' The object comes first here, unlike most Assert methods in these issues.
            ' ErrorMessage is only used when adding.
            If Expression Then
                BusinessObject.ValidationIssues.Add(New ErrorUploadingRelatedDocumentIssue(BusinessObject, ErrorMessage))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

End Namespace
