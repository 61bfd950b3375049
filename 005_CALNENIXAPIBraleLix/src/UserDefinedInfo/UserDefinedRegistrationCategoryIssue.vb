Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core.Rules

Namespace UserDefinedInfo
''' <summary>Issue to indicate a Hard Error Issue.</summary>
<Serializable()> _
    Public Class MultipleManualRegistrationCateoryIssue
    Inherits IssueBase

    ''' <summary>
    ''' Raised at Error severity with a fixed message. Validate asserts it for this object.
    ''' </summary>
    Public Sub New(BusinessObject As IBusinessObject)
        MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Only one Registration Category can be entered fo a customer manually.  Please edit the existing manual category or delete one of the categories.")
    End Sub

    '''<summary>Returns the key for this issue on a specific BO</summary>
    Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
        ' The key is "{Guid}:{type full name}:", so an object whose Guid is g gets "g:<full
        ' name>:". With no object the Guid part is empty and the key starts with a colon.
        If BusinessObject Is Nothing Then
            Return String.Format("{0}:{1}:", String.Empty, GetType(MultipleManualRegistrationCateoryIssue).FullName)
        Else
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(MultipleManualRegistrationCateoryIssue).FullName)
        End If
    End Function

    ''' <summary>
    ''' This is the Assert that should be called in rules (and business objects/collections) for Hard Errors.
    ''' </summary>
    Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
        ' A missing object is ignored: no issue is added or removed.
        If BusinessObject Is Nothing Then Exit Sub
        ' True adds a new issue instance. False removes by GetKey, so clearing needs no reference
        ' to the issue that was added.
        If Expression Then
            BusinessObject.ValidationIssues.Add(New MultipleManualRegistrationCateoryIssue(BusinessObject))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub

End Class

''' <summary>Issue to indicate a Hard Error Issue.</summary>
Public Class InvalidRegistrationCategoryDeleteIssue
    Inherits IssueBase

    ''' <summary>
    ''' Raised by CanDelete when the row is system-set.
    ''' </summary>
    Public Sub New(BusinessObject As IBusinessObject)
        MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "The Registration category you are trying to delete is determined by the system and cannot be manually deleted")
    End Sub

    '''<summary>Returns the key for this issue on a specific BO</summary>
    Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
        ' Same key format as MultipleManualRegistrationCateoryIssue.GetKey, using this type's full
        ' name.
        If BusinessObject Is Nothing Then
            Return String.Format("{0}:{1}:", String.Empty, GetType(InvalidRegistrationCategoryDeleteIssue).FullName)
        Else
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidRegistrationCategoryDeleteIssue).FullName)
        End If
    End Function

    ''' <summary>
    ''' This is the Assert that should be called in rules (and business objects/collections) for Hard Errors.
    ''' </summary>
    Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
        If BusinessObject Is Nothing Then Exit Sub
        If Expression Then
            BusinessObject.ValidationIssues.Add(New InvalidRegistrationCategoryDeleteIssue(BusinessObject))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub

End Class

''' <summary>Issue to indicate a Hard Error Issue.</summary>
Public Class InvalidRegistrationCategoryIssue
    Inherits IssueBase

    ''' <summary>
    ''' Raised and cleared by the RegistrationCategory setter.
    ''' </summary>
    Public Sub New(BusinessObject As IBusinessObject)
        MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "The registration category entered is invalid or does not exits")
    End Sub

    '''<summary>Returns the key for this issue on a specific BO</summary>
    Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
        ' Same key format as the other issues, using this type's full name.
        If BusinessObject Is Nothing Then
            Return String.Format("{0}:{1}:", String.Empty, GetType(InvalidRegistrationCategoryIssue).FullName)
        Else
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidRegistrationCategoryIssue).FullName)
        End If
    End Function

    ''' <summary>
    ''' This is the Assert that should be called in rules (and business objects/collections) for Hard Errors.
    ''' </summary>
    Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
        If BusinessObject Is Nothing Then Exit Sub
        If Expression Then
            BusinessObject.ValidationIssues.Add(New InvalidRegistrationCategoryIssue(BusinessObject))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub

End Class

''' <summary>Issue to indicate a Hard Error Issue.</summary>
Public Class InvalidRegistrationCategoryCriteriaNotDefinedIssue
    Inherits IssueBase

    ''' <summary>
    ''' Same Error severity, key and Assert pattern as the issues above.
    ''' </summary>
    Public Sub New(BusinessObject As IBusinessObject)
        MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "No Criteria definition exists for this Registration Category")
    End Sub

    '''<summary>Returns the key for this issue on a specific BO</summary>
    Public Overloads Shared Function GetKey(BusinessObject As IBusinessObject) As String
        ' Same key format as the other issues, using this type's full name.
        If BusinessObject Is Nothing Then
            Return String.Format("{0}:{1}:", String.Empty, GetType(InvalidRegistrationCategoryCriteriaNotDefinedIssue).FullName)
        Else
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidRegistrationCategoryCriteriaNotDefinedIssue).FullName)
        End If
    End Function

    ''' <summary>
    ''' This is the Assert that should be called in rules (and business objects/collections) for Hard Errors.
    ''' </summary>
    Public Overloads Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
        If BusinessObject Is Nothing Then Exit Sub
        If Expression Then
            BusinessObject.ValidationIssues.Add(New InvalidRegistrationCategoryCriteriaNotDefinedIssue(BusinessObject))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub

End Class

End Namespace
