' Checks that the customer key held in two named properties of a business object points to an
' existing customer, and records the outcome as validation issues on that object. Assert clears
' any inactive-customer issue, accepts an empty master id, and otherwise defers to
' ValidateCustomerKey. That function looks anything up only for Added or Modified objects. It
' either fills a Customers collection to test the active flag or runs an existence query on the
' CUSTOMER table.
Imports CALNENIX.Enumerations
Imports CALNENIX.SqlObjects
Imports CALNENIX.API.Core

Namespace CustomerInfo

<Serializable()>
Public Class CustomerValidator

    ''' <summary>
    ''' Field names default to MasterCustomerId and SubCustomerId. PropertyName chooses the key used
    ''' by the inactive and invalid-value issues.
    ''' </summary>
    Public Shared Sub Assert(ByVal BusinessObject As IBusinessObject, Optional ByVal MasterCustomerIDFieldName As String = "MasterCustomerId", Optional ByVal SubCustomerIDFieldName As String = "SubCustomerId", Optional ByVal CustomerRecordType As String = "", Optional ByVal PropertyName As String = "", Optional ByVal CheckActiveCustomer As Boolean = True)
        Dim Flag As Boolean = False
        ' Clearing first means a re-check that no longer finds an inactive customer leaves no
        ' stale issue; ValidateCustomerKey may add it again.
        InActiveCustomerIssue.Assert(False, BusinessObject, PropertyName)
        ' An empty master id skips the lookup entirely and counts as valid.
        If CStr(BusinessObject.GetPropertyValue(MasterCustomerIDFieldName)).Length > 0 Then
            Flag = ValidateCustomerKey(BusinessObject, MasterCustomerIDFieldName, SubCustomerIDFieldName, CustomerRecordType, PropertyName, CheckActiveCustomer)
        Else
            Flag = True
        End If
        ' This runs after the key check, so the inactive issue keeps the caller's PropertyName,
        ' possibly empty. With the defaults, the invalid-value issue is reported against
        ' "MasterCustomerId,SubCustomerId".
        If String.IsNullOrEmpty(PropertyName) Then
            PropertyName = MasterCustomerIDFieldName + "," + SubCustomerIDFieldName
        End If
        ' An unconfirmed key (Flag False) raises InvalidPropertyValue; a confirmed key passes
        ' False and clears it.
        BusinessObject.ValidationIssues.Assert(Not Flag, New Core.Validation.InvalidPropertyValue(BusinessObject, PropertyName))
    End Sub

    Public Shared Function ValidateCustomerKey(ByVal BusinessObject As IBusinessObject, ByVal MasterCustomerIDFieldName As String, ByVal SubCustomerIDFieldName As String, Optional ByVal CustomerRecordType As String = "", Optional ByVal PropertyName As String = "", Optional ByVal CheckActiveCustomer As Boolean = True) As Boolean
        Dim Flag As Boolean = False
        ' Objects in any other state skip the lookup and are treated as valid.
        If BusinessObject.ObjectState = BusinessObjectState.Added OrElse BusinessObject.ObjectState = BusinessObjectState.Modified Then
            If CheckActiveCustomer Then
                Dim Customers As CALNENIX.API.CustomerInfo.ICustomers = DirectCast(BusinessObject.GetCollection(NamespaceEnum.CustomerInfo, "Customers"), CALNENIX.API.CustomerInfo.ICustomers)
                With Customers
                    ' SubCustomerId is converted to a string and parsed, so a value that is not an
                    ' integer string throws here.
                    .Fill(CStr(BusinessObject.GetPropertyValue(MasterCustomerIDFieldName)), Integer.Parse(CStr(BusinessObject.GetPropertyValue(SubCustomerIDFieldName))))
                    ' An active first match gives True. An inactive first match raises the
                    ' inactive issue and still sets Flag to True, so no invalid-value issue
                    ' follows. No match leaves False.
                    Flag = If(.Count > 0 AndAlso Customers.Item(0).IsCustomerActive, True, False)
                    If .Count > 0 AndAlso Not Customers.Item(0).IsCustomerActive Then
                        InActiveCustomerIssue.Assert(True, BusinessObject, PropertyName)
                        Flag = True
                    End If
                End With
            Else
                ' Without the active check, an existence query on CUSTOMER filtered by both ids
                ' decides; a failed query leaves Flag False.
                Dim Request As New ExistsRequest("CUSTOMER")
                With Request
                    .Tables.Add("CUSTOMER")
                    .Parameters.Add("CUSTOMER", "MASTER_CUSTOMER_ID", "MASTER_CUSTOMER_ID", BusinessObject.GetPropertyValue(MasterCustomerIDFieldName))
                    .Parameters.Add("CUSTOMER", "SUB_CUSTOMER_ID", "SUB_CUSTOMER_ID", Integer.Parse(CStr(BusinessObject.GetPropertyValue(SubCustomerIDFieldName))))
                End With
                Dim Result As IQueryResult = App.Execute(Request)
                If Result.Success Then
                    Flag = Result.DataSet.Tables(0).Rows.Count > 0
                End If
            End If
        Else
            Flag = True
        End If
        Return Flag
    End Function

End Class

<Serializable()>
Public Class InActiveCustomerIssue
    Inherits Core.Validation.IssueBase

    Sub New(ByVal BusinessObject As IBusinessObject)
        MyBase.New(BusinessObject, "", Core.Validation.IssueSeverityEnum.Error, Nothing, False, "Customer status is not active.")
    End Sub
    Sub New(ByVal BusinessObject As IBusinessObject, PropertyName As String)
        MyBase.New(BusinessObject, PropertyName, Core.Validation.IssueSeverityEnum.Error, Nothing, False, PropertyName + " status is not active.")
    End Sub

    Public Shared Shadows Function GetKey(ByVal BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InActiveCustomerIssue).FullName)
    End Function

    Public Shared Shadows Function GetKey(ByVal BusinessObject As IBusinessObject, PropertyName As String) As String
        Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(InActiveCustomerIssue).FullName, PropertyName)
    End Function

    ''' <summary>
    ''' Uses "Customer" as the property name, so the message reads "Customer status is not active."
    ''' and the key ends in ":Customer".
    ''' </summary>
    Public Shared Shadows Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
        Assert(Expression, BusinessObject, "Customer")
    End Sub


    Public Shared Shadows Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject, PropertyName As String)
        If Expression Then
            BusinessObject.ValidationIssues.Add(New InActiveCustomerIssue(BusinessObject, PropertyName))

        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject, PropertyName))
        End If

    End Sub

End Class
End Namespace
