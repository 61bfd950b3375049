' Error-level issue reporting a failed stored procedure, keyed by whatever key the caller passes,
' since there is no GetKey. One constructor takes a plain message with an empty parameter array.
' The other passes a reference, a message format and its parameters, then sets the caption.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo

<Serializable()>
Public Class StoredProcedureExecutionError
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal Key As String, ByVal ErrorMessage As String)
        MyBase.New(BusinessObject, Key, IssueSeverityEnum.Error, Nothing, False, ErrorMessage, New String() {})
    End Sub

    Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal Key As String, ByVal Reference As Object, ByVal MessageFormat As String, ByVal Caption As String, ByVal ParamArray Parameters() As Object)
        MyBase.New(BusinessObject, Key, IssueSeverityEnum.Error, Reference, False, MessageFormat, Parameters)
        Me.Caption = Caption
    End Sub


End Class
End Namespace
