' Typed collection of logical expressions that adds Add, Remove and RemoveAt overloads to the base
' collection.
Option Explicit On
Option Strict On

Imports System

Namespace SqlObjects
    Public Interface ILogicalExpressions
        Inherits IBaseCollection

        Overloads Function Add(LogicalExpression As ILogicalExpression) As Integer
        Overloads Sub Remove(LogicalExpression As ILogicalExpression)
        Overloads Sub RemoveAt(Index As Integer)
    End Interface
End Namespace
