Namespace SqlObjects
    ''' <summary>
    ''' Assumes for now that there can only be a Function Argument that is a column reference not a constant value reference
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()>
    Public MustInherit Class BaseAggregrateExpression
        Implements IAggregrateExpression

        Public MustOverride ReadOnly Property AggregrateExpression As String Implements IAggregrateExpression.AggregrateExpression

#Region "  Shared data, methods and code"

        Private _TableName As String
        Private _ColumnName As String
        Private _Alias As String
        ''' <summary>
        ''' Holds only the last value computed by FunctionArgument and is overwritten on every read,
        ''' so nothing else should rely on it.
        ''' </summary>
        Private _FunctionArgument As String

        Protected Sub New()
        End Sub

        Protected Sub New(ByVal [Alias] As String)
            Me.Alias = [Alias]
        End Sub

        Public Property TableName As String Implements IAggregrateExpression.TableName
            Get
                Return _TableName
            End Get
            Set(ByVal value As String)
                _TableName = value
            End Set
        End Property

        Public Property ColumnName As String Implements IAggregrateExpression.ColumnName
            Get
                Return _ColumnName
            End Get
            Set(ByVal value As String)
                _ColumnName = value
            End Set
        End Property

        ''' <summary>
        ''' Reads back bracketed: an alias of Total returns [Total], while Nothing or an empty alias
        ''' returns an empty string, so callers can append it without a separate check.
        ''' </summary>
        Public Property [Alias] As String Implements IAggregrateExpression.Alias
            Get
                If _Alias Is Nothing OrElse _Alias.Length <= 0 Then
                    Return ""
                Else
                    Return "[" + _Alias + "]"
                End If
            End Get
            Set(ByVal value As String)
                _Alias = value
            End Set
        End Property

        Public ReadOnly Property FunctionArgument As String Implements IAggregrateExpression.FunctionArgument
            Get
                ' Both the table and the column must be non-empty to produce an argument; if
                ' either is missing the argument is empty. Example: table Orders and column Amount
                ' give [Orders].[Amount].
                If _TableName IsNot Nothing AndAlso _TableName.Length > 0 AndAlso _
                   _ColumnName IsNot Nothing AndAlso _ColumnName.Length > 0 _
                Then
                    _FunctionArgument = "[" & _TableName & "]"
                    _FunctionArgument = _FunctionArgument & "."
                    _FunctionArgument = _FunctionArgument & "[" & _ColumnName & "]"
                Else
                    _FunctionArgument = ""
                End If
                Return _FunctionArgument
            End Get
        End Property

#End Region

    End Class

    <Serializable()>
    Public Class AggregrateCountExpression
        Inherits BaseAggregrateExpression
        Private _AggregrateExpression As String
        Private _Alias As String

        Public Sub New()

        End Sub

        ''' <summary>
        ''' MyClass.New() runs this class's empty constructor, which reaches the base's protected
        ''' parameterless one. The table and column are then set through the base properties.
        ''' </summary>
        Public Sub New(ByVal TableName As String, ByVal ColumnName As String)
            MyClass.New()
            Me.TableName = TableName
            Me.ColumnName = ColumnName
        End Sub

        Public Sub New(ByVal TableName As String, ByVal ColumnName As String, ByVal [Alias] As String)
            ' The two-argument constructor runs first, then the alias is stored through the base
            ' Alias setter.
            MyClass.New(TableName, ColumnName)
            Me.Alias = [Alias]
        End Sub

        Public Overrides ReadOnly Property AggregrateExpression As String
            Get
                ' With no usable argument this falls back to Count(*), counting rows rather than
                ' the non-null values of a column. With Orders and Id it gives Count(
                ' [Orders].[Id] ).
                If Not Me.FunctionArgument Is Nothing AndAlso Me.FunctionArgument.Length > 0 Then
                    Return "Count( " + Me.FunctionArgument + " )"
                Else
                    Return "Count(*)"
                End If
            End Get
        End Property

    End Class

    <Serializable()>
    Public Class AggregrateMinExpression
        Inherits BaseAggregrateExpression

        Public Sub New()

        End Sub

        Public Sub New(ByVal TableName As String, ByVal ColumnName As String)
            MyClass.New()
            Me.TableName = TableName
            Me.ColumnName = ColumnName
        End Sub

        Public Sub New(ByVal TableName As String, ByVal ColumnName As String, ByVal [Alias] As String)
            MyClass.New(TableName, ColumnName)
            Me.Alias = [Alias]
        End Sub

        Public Overrides ReadOnly Property AggregrateExpression As String
            Get
                ' Unlike Count there is no fallback here, so the table and column should both be
                ' set before this is read.
                Return "Min( " + Me.FunctionArgument + " )"
            End Get
        End Property
    End Class

    <Serializable()>
    Public Class AggregrateMaxExpression
        Inherits BaseAggregrateExpression

        Public Sub New()

        End Sub

        Public Sub New(ByVal TableName As String, ByVal ColumnName As String)
            MyClass.New()
            Me.TableName = TableName
            Me.ColumnName = ColumnName
        End Sub

        Public Sub New(ByVal TableName As String, ByVal ColumnName As String, ByVal [Alias] As String)
            MyClass.New(TableName, ColumnName)
            Me.Alias = [Alias]
        End Sub

        Public Overrides ReadOnly Property AggregrateExpression As String
            Get
                ' As with Min, the result is only a complete call when FunctionArgument is
                ' non-empty. Example: Orders and Price give Max( [Orders].[Price] ).
                Return "Max( " + Me.FunctionArgument + " )"
            End Get
        End Property
    End Class

    <Serializable()>
    Public Class AggregrateAvgExpression
        Inherits BaseAggregrateExpression

        Public Sub New()

        End Sub

        Public Sub New(ByVal TableName As String, ByVal ColumnName As String)
            MyClass.New()
            Me.TableName = TableName
            Me.ColumnName = ColumnName
        End Sub

        Public Sub New(ByVal TableName As String, ByVal ColumnName As String, ByVal [Alias] As String)
            MyClass.New(TableName, ColumnName)
            Me.Alias = [Alias]
        End Sub

        Public Overrides ReadOnly Property AggregrateExpression As String
            Get
                ' Same pattern as Min and Max, producing Avg( [table].[column] ) from a non-empty
                ' argument.
                Return "Avg( " + Me.FunctionArgument + " )"
            End Get
        End Property
    End Class


    <Serializable()>
    Public Class AggregateSumExpression
        Inherits BaseAggregrateExpression

        Public Sub New()

        End Sub

        Public Sub New(ByVal TableName As String, ByVal ColumnName As String)
            MyClass.New()
            Me.TableName = TableName
            Me.ColumnName = ColumnName
        End Sub

        Public Sub New(ByVal TableName As String, ByVal ColumnName As String, ByVal [Alias] As String)
            MyClass.New(TableName, ColumnName)
            Me.Alias = [Alias]
        End Sub

        Public Overrides ReadOnly Property AggregrateExpression As String
            Get
                ' ISNULL turns the NULL that SQL Sum returns for no rows, or for only null values,
                ' into 0. Example: summing [Orders].[Amount] over an empty set yields 0 rather
                ' than NULL.
                Return "ISNULL(Sum( " + Me.FunctionArgument + " ), 0)"
            End Get
        End Property
    End Class
End Namespace
