' Describes a non-blocking issue, tied to a business object, saying a relationship could not be
' created for a customer; Message follows the customer name, and GetKey builds a key from object
' and type.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo

<Serializable()>
Public Class CreateRelationshipIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal UniqueKey As String, ByVal CustomerName As String)
        MyBase.New(BusinessObject, UniqueKey)
        ' No severity and no response needed, so the issue only informs.
        Severity = IssueSeverityEnum.None
        ResponseRequired = False
        Caption = "Relationship could not be created"
        _CustomerName = CustomerName
        Message = "Relationship could not be created for customer " & CustomerName
    End Sub

    Dim _CustomerName As String
    Public Property CustomerName() As String
        Get
            Return _CustomerName
        End Get
        Set(ByVal Value As String)
            ' Message is rebuilt so it never shows a stale name.
            _CustomerName = Value
            Message = "Relationship could not be created for customer " & CustomerName
        End Set
    End Property

    Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject) As String
        ' Key is the object's Guid, a colon, this type's full name, and a trailing colon.
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CreateRelationshipIssue).FullName)
    End Function

End Class
End Namespace
