' Read-only view linking a customer to a product through a relation code. It carries the
' evaluation, product identity and class, start date and time, and abstract details such as title,
' grade, relation status and version codes. TableName is exposed too and is one of the keys that
' ICustomerAppearanceViewList.Fill takes.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerAppearanceView
        Inherits IBusinessObject

        ReadOnly Property TableName As String
        ReadOnly Property MasterCustomerId As String
        ReadOnly Property SubCustomerId As Integer
        ReadOnly Property CusrelationCode As ICode
        ReadOnly Property CusrelationCodeString As String
        ReadOnly Property Evaluation As String
        ReadOnly Property ProductId As Long
        ReadOnly Property ParentProduct As String
        ReadOnly Property ProductCode As String
        ReadOnly Property LongName As String
        ReadOnly Property ProductClassCode As ICode
        ReadOnly Property ProductClassCodeString As String
        ''' <summary>
        ''' StartDate and StartTime are both Date values, while StartTimeOffset and Duration are
        ''' plain Integers whose unit is not stated in this contract.
        ''' </summary>
        ReadOnly Property StartDate As Date
        ReadOnly Property StartTime As Date
        ReadOnly Property AbstractId As Long
        ReadOnly Property Title As String
        ReadOnly Property GradeCode As ICode
        ReadOnly Property GradeCodeString As String
        ReadOnly Property RelationStatusCode As ICode
        ReadOnly Property RelationStatusCodeString As String
        ReadOnly Property AbstractVersionCode As ICode
        ReadOnly Property AbstractVersionCodeString As String
        ReadOnly Property StartTimeOffset As Integer
        ReadOnly Property Duration As Integer
    End Interface

End Namespace
