' Contract for workflow data stored against a shopping-cart line. Each record is identified by
' WebShoppingCartItemWorkflowId and refers to its cart line through WebShoppingCartItemId.
Imports CALNENIX.API.Core
Imports System


Namespace WebInfo

' <summary>
' Provides interface for a business object.
' </summary>
Public Interface IWebShoppingCartItemWorkflow
    Inherits IBusinessObject

    Property WebShoppingCartItemWorkflowId() As Long
    Property WorkflowId() As String
    Property WorkflowName() As String
    ''' <summary>
    ''' WorkflowData is typed Object, so callers must cast it back to whatever type they stored in
    ''' it.
    ''' </summary>
    Property WorkflowData() As Object
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property WebShoppingCartItemId() As Long

End Interface
End Namespace
