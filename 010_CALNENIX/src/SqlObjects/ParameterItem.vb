' Describes one column-bound query parameter: the table and column it targets, the comparison
' operator, its direction, numeric precision and scale, how it joins the previous condition, and
' whether it opens or closes a parenthesised group. The constructors chain from the fewest
' arguments upward, each layer adding settings, so every public constructor ends up renaming the
' placeholder table and column that the protected one creates. For the StartsWith, EndsWith and
' Contains operators, a string value gets SQL LIKE wildcards at construction time. A non-null name
' is always read back with a leading @.
Imports System.ComponentModel

Namespace SqlObjects

    <Serializable()>
    Public Class ParameterItem
        Inherits RequestParameter
        Implements IParameterItem

        Private _Table As ITable
        Private _Column As IColumn
        Private _QueryOperator As QueryOperatorType
        Private _NextParameterItem As IParameterItem
        Private _Direction As ParameterDirection
        Private _ParameterPrecision As Byte
        Private _ParameterScale As Byte
        Private _ParameterConjunctionType As ConjunctionType
        Private _ParentheseOpen As Boolean
        Private _ParentheseClose As Boolean

        ''' <summary>
        ''' Sets the defaults every public constructor relies on: Input direction, zero precision
        ''' and scale, the And conjunction, no parentheses, and placeholder Table and Column objects
        ''' that the later constructors modify in place.
        ''' </summary>
        Protected Sub New()
            MyBase.New()
            _Direction = ParameterDirection.Input
            _ParameterPrecision = 0
            _ParameterScale = 0
            _ParameterConjunctionType = ConjunctionType.And
            _ParentheseOpen = False
            _ParentheseClose = False
            _Table = New Table("New Table")
            ' Name briefly holds the placeholder table name; the three-argument constructor
            ' overwrites it with the parameter name.
            Name = _Table.Name
            _Column = New Column("New Table", "New Column")
        End Sub

        ''' <summary>
        ''' This is the base of the public chain: the name goes to both ParameterName and Name, the
        ''' table name doubles as its alias, only the column's Name is replaced, and the operator
        ''' defaults to Equals.
        ''' </summary>
        Public Sub New(TableName As String, ColumnName As String, ParameterName As String)
            Me.New()
            Me.ParameterName = ParameterName
            Name = ParameterName
            _Table.Name = TableName
            _Table.Alias = TableName
            _Column.Name = ColumnName
            _QueryOperator = QueryOperatorType.Equals
        End Sub

        Public Sub New(TableName As String, ColumnName As String, ParameterName As String, ParameterValue As Object)
            Me.New(TableName, ColumnName, ParameterName)
            ' The value is set through the inherited property. The operator is reset to Equals
            ' here and again in the next overload, so only the six-argument and longer overloads
            ' can choose a different operator.
            Me.ParameterValue = ParameterValue
            _QueryOperator = QueryOperatorType.Equals
        End Sub

        Public Sub New(TableName As String, ColumnName As String, ParameterName As String, ParameterValue As Object, ParameterDirection As ParameterDirection)
            Me.New(TableName, ColumnName, ParameterName, ParameterValue)
            _Direction = ParameterDirection
            _QueryOperator = QueryOperatorType.Equals
        End Sub

        Public Sub New(TableName As String, ColumnName As String, ParameterName As String, ParameterValue As Object, ParameterDirection As ParameterDirection, QueryOperator As QueryOperatorType)
            Me.New(TableName, ColumnName, ParameterName, ParameterValue)
            _Direction = ParameterDirection
            _QueryOperator = QueryOperator
            ' The wildcard test looks at the argument but edits the stored value: for "abc",
            ' StartsWith stores "abc%", EndsWith stores "%abc" and Contains stores "%abc%".
            ' Non-string values and Nothing are left as given.
            If _QueryOperator = QueryOperatorType.StartsWith AndAlso ParameterValue IsNot Nothing AndAlso TypeOf ParameterValue Is String Then
                MyBase.ParameterValue += "%"
            ElseIf _QueryOperator = QueryOperatorType.EndsWith AndAlso ParameterValue IsNot Nothing AndAlso TypeOf ParameterValue Is String Then
                MyBase.ParameterValue = "%" & MyBase.ParameterValue
            ElseIf _QueryOperator = QueryOperatorType.Contains AndAlso ParameterValue IsNot Nothing AndAlso TypeOf ParameterValue Is String Then
                MyBase.ParameterValue = "%" & MyBase.ParameterValue & "%"
            End If
        End Sub

        ''' <summary>
        ''' Stores the following item on top of the six-argument setup, so the wildcard rules above
        ''' still apply.
        ''' </summary>
        Public Sub New(TableName As String, ColumnName As String, ParameterName As String, ParameterValue As Object, ParameterDirection As ParameterDirection, QueryOperator As QueryOperatorType, nextParameterItem As IParameterItem)
            Me.New(TableName, ColumnName, ParameterName, ParameterValue, ParameterDirection, QueryOperator)
            _NextParameterItem = nextParameterItem
        End Sub

        ''' <summary>
        ''' Adds the conjunction. The eight- and nine-argument overloads chain through here, so they
        ''' also get wildcards and keep the default of no parentheses unless one is passed.
        ''' </summary>
        Public Sub New(TableName As String, ColumnName As String, ParameterName As String, ParameterValue As Object, ParameterDirection As ParameterDirection, QueryOperator As QueryOperatorType, ParameterConjunction As ConjunctionType)
            Me.New(TableName, ColumnName, ParameterName, ParameterValue, ParameterDirection, QueryOperator)
            _ParameterConjunctionType = ParameterConjunction
        End Sub

        Public Sub New(TableName As String, ColumnName As String, ParameterName As String, ParameterValue As Object, ParameterDirection As ParameterDirection, QueryOperator As QueryOperatorType, ParameterConjunction As ConjunctionType, ParentheseOpen As Boolean)
            Me.New(TableName, ColumnName, ParameterName, ParameterValue, ParameterDirection, QueryOperator, ParameterConjunction)
            _ParentheseOpen = ParentheseOpen
        End Sub

        Public Sub New(TableName As String, ColumnName As String, ParameterName As String, ParameterValue As Object, ParameterDirection As ParameterDirection, QueryOperator As QueryOperatorType, ParameterConjunction As ConjunctionType, ParentheseOpen As Boolean, ParentheseClose As Boolean)
            Me.New(TableName, ColumnName, ParameterName, ParameterValue, ParameterDirection, QueryOperator, ParameterConjunction, ParentheseOpen)
            _ParentheseClose = ParentheseClose
        End Sub

        ''' <summary>
        ''' ParentheseOpen and ParentheseClose only record grouping, and the constructors default
        ''' both to False.
        ''' </summary>
        Public Property ParentheseClose As Boolean
            Get
                Return _ParentheseClose
            End Get
            Set(value As Boolean)
                _ParentheseClose = value
            End Set
        End Property

        Public Property ParentheseOpen As Boolean
            Get
                Return _ParentheseOpen
            End Get
            Set(value As Boolean)
                _ParentheseOpen = value
            End Set
        End Property

        Public Property ConjunctionType As ConjunctionType
            Get
                Return _ParameterConjunctionType
            End Get
            Set(value As ConjunctionType)
                _ParameterConjunctionType = value
            End Set
        End Property

        Public Property ParameterDirection As ParameterDirection _
            Implements IParameterItem.ParameterDirection
            Get
                Return _Direction
            End Get
            Set(value As ParameterDirection)
                _Direction = value
            End Set
        End Property

        ''' <summary>
        ''' Column and Table hold the placeholders from the protected constructor until a caller
        ''' replaces them.
        ''' </summary>
        Public Property Column As IColumn Implements IParameterItem.Column
            Get
                Return _Column
            End Get
            Set(Value As IColumn)
                _Column = Value
            End Set
        End Property

        Public Property Table As ITable Implements IParameterItem.Table
            Get
                Return _Table
            End Get
            Set(Value As ITable)
                _Table = Value
            End Set
        End Property

        Public Property QueryOperator As QueryOperatorType Implements IParameterItem.QueryOperator
            Get
                Return _QueryOperator
            End Get
            Set(Value As QueryOperatorType)
                _QueryOperator = Value
            End Set
        End Property

        Public Overrides Property ParameterName As String
            Get
                'If the mParameterName value does not contain a "@" symbol 
                'at the beginning of the value, add it.
                If Not MyBase.ParameterName Is Nothing AndAlso Not MyBase.ParameterName.StartsWith("@") Then
                    Return "@" & MyBase.ParameterName
                Else
                    Return MyBase.ParameterName
                End If
            End Get
            Set(Value As String)
                ' The base setter prefixes @ itself, so the stored name normally already starts
                ' with it.
                MyBase.ParameterName = Value
            End Set
        End Property

        Public Overloads ReadOnly Property ParameterDataType As Type _
            Implements IParameterItem.ParameterDataType
            Get
                ' Returns the runtime type of the current value, which is String after
                ' wildcarding; a Nothing value makes GetType raise NullReferenceException.
                Return ParameterValue.GetType
            End Get
        End Property

        ''' <summary>
        ''' Returns the number of characters in the value.
        ''' </summary>
        Public Overloads ReadOnly Property ParameterLength As Integer Implements IParameterItem.ParameterLength
            Get
                ' Counts the characters of the value's text form, including any added wildcards:
                ' "abc" with Contains becomes "%abc%" and gives 5, and the number 12345 also gives
                ' 5.
                Return Len(ParameterValue.ToString)
            End Get
        End Property

        ''' <summary>
        ''' If the parameter value is a numeric value, this property 
        ''' gets or sets the number of digits to the left of the decimal.
        ''' </summary>
        Public Property ParameterPrecision As Byte Implements IParameterItem.ParameterPrecision
            Get
                Return _ParameterPrecision
            End Get
            Set(Value As Byte)
                _ParameterPrecision = Value
            End Set
        End Property

        ''' <summary>
        ''' If the parameter value is a numeric value, this property 
        ''' gets or sets the number of digits to the right of the decimal.
        ''' </summary>
        Public Property ParameterScale As Byte Implements IParameterItem.ParameterScale
            Get
                Return _ParameterScale
            End Get
            Set(Value As Byte)
                _ParameterScale = Value
            End Set
        End Property

        Public Function ConstructParameterExpression() As IConstantParameterItem _
            Implements IParameterItem.ConstructParameterExpression
            ' Hands the @-prefixed name, not the value, to a new ConstantParameterItem.
            Return New ConstantParameterItem(ParameterName)
        End Function

    End Class

End Namespace
