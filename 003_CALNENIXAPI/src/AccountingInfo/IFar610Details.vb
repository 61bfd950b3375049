' Typed collection of IFar610Detail items whose Fill takes the master id, the order number and an
' Integer order line.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFar610Details
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFar610Detail
        Function CreateNew() As IFar610Detail
        Function AddNew() As IFar610Detail
        Function Add(ByVal Item As IFar610Detail) As Integer
        Sub Remove(ByVal Item As IFar610Detail)
        Overloads Sub Fill(ByVal Far610MasterId As Long, ByVal OrderNumber As String, ByVal OrderLineNumber As Integer)
    End Interface
End Namespace
