' Typed collection of IFar610Master items whose Fill takes only the master id.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFar610Masters
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFar610Master
        Function CreateNew() As IFar610Master
        Function AddNew() As IFar610Master
        Function Add(ByVal Item As IFar610Master) As Integer
        Sub Remove(ByVal Item As IFar610Master)
        Overloads Sub Fill(ByVal Far610MasterId As Long)
    End Interface
End Namespace
