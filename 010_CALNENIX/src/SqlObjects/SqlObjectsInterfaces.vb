' Declares interfaces that add no members and only place a type in the SQL object hierarchy. Code
' can therefore accept or test for a specific kind of object or request while working through the
' members it inherits. The hierarchy encodes relations such as a view being a table, a
' user-defined type being a data type and a delete request being a select request. Each Alter
' interface either inherits its Create counterpart or shares its DDL base.
Option Explicit On
Option Strict On

Imports System
Imports System.Collections

Namespace SqlObjects

    ' SqlObjects interfaces that add no members to the interfaces they inherit.

    Public Interface IBaseCollection
        Inherits IList
    End Interface

    Public Interface ITable
        Inherits IBaseSQLObject
    End Interface

    Public Interface IView
        Inherits ITable
    End Interface

    Public Interface IStoredProcedure
        Inherits IBaseSQLObject
    End Interface

    Public Interface IFunction
        Inherits IBaseSQLObject
    End Interface

    Public Interface IDataType
        Inherits IBaseSQLObject
    End Interface

    Public Interface IUserDefinedType
        Inherits IDataType
    End Interface

    Public Interface IUnaryExpression
        Inherits IBaseSQLObject
    End Interface

    Public Interface ILogicalExpression
        Inherits IUnaryExpression
    End Interface

    ''' <summary>
    ''' A selected column is both a column and an expression, so it fits wherever either is
    ''' expected.
    ''' </summary>
    Public Interface ISelectedColumn
        Inherits IColumn, IUnaryExpression
    End Interface

    ''' <summary>
    ''' The Not forms here and below inherit their positive forms. Code matching IIsInExpression or
    ''' IBetweenExpression therefore also matches the negated form unless it checks the Not
    ''' interface first.
    ''' </summary>
    Public Interface INotInExpression
        Inherits IIsInExpression
    End Interface

    Public Interface INotBetweenExpression
        Inherits IBetweenExpression
    End Interface

    Public Interface IDDLRequest
        Inherits IBaseRequest
    End Interface

    ''' <summary>
    ''' Because a delete request inherits ISelectRequest, anything that accepts a select request
    ''' also accepts a delete.
    ''' </summary>
    Public Interface IDeleteRequest
        Inherits ISelectRequest
    End Interface

    Public Interface IInsertRequest
        Inherits IBaseRequest
    End Interface

    Public Interface IDropTableRequest
        Inherits ITableDDLRequest
    End Interface

    ''' <summary>
    ''' A table-valued function request is both function DDL and a select request.
    ''' </summary>
    Public Interface ICreateTableFunctionRequest
        Inherits IFunctionDDLRequest, ISelectRequest
    End Interface

    Public Interface IAlterTableFunctionRequest
        Inherits ICreateTableFunctionRequest
    End Interface

    Public Interface ICreateViewRequest
        Inherits IViewDDLRequest
    End Interface

    Public Interface IAlterViewRequest
        Inherits IViewDDLRequest
    End Interface

    Public Interface ICreateStoredProcedureRequest
        Inherits IStoredProcedureDDLRequest
    End Interface

    Public Interface IAlterStoredProcedureRequest
        Inherits IStoredProcedureDDLRequest
    End Interface

    Public Interface IAlterScalarFunctionRequest
        Inherits ICreateScalarFunctionRequest
    End Interface

    Public Interface IAlterMultistatementFunctionRequest
        Inherits ICreateMultistatementFunctionRequest
    End Interface

End Namespace
