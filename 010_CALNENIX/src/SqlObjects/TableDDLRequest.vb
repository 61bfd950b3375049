' Models SQL view definitions and the expression nodes used inside queries, and turns them into
' SQL text. ViewDDLRequest writes the VIEW header, an optional declared column list and a WITH
' clause, then appends the SELECT text that its SelectRequest base builds. The expression classes
' derive from UnaryExpression and render through ToString, which calls ToString on their child
' expressions, so a tree nests into text. For example, an AND over a BETWEEN and an IN gives "(x
' BETWEEN 1 AND 5 AND y IN (2, 3))". Children are read without null checks, so they must be set
' before rendering, and an empty IN list raises an ApplicationException.
Option Strict On
Option Explicit On


Imports System
Imports System.Text


Namespace SqlObjects


    ''' <summary>
    ''' Represents a view DDL request.
    ''' </summary>
    <Serializable()> _
    Public Class ViewDDLRequest
        Inherits SelectRequest
        Implements IViewDDLRequest, IDDLRequest

#Region " Private Data Members "

        ''' <summary>
        ''' BuildSQL reads View.Name with no null check, so a view must be assigned before SQL is
        ''' built, or a NullReferenceException follows.
        ''' </summary>
        Private _val_View As IView
        ''' <summary>
        ''' Treated as a set of flags: BuildSQL tests ENCRYPTION, SCHEMABINDING and VIEW_METADATA
        ''' each with a bitwise And, so any combination can be stored, and NONE leaves out the WITH
        ''' clause.
        ''' </summary>
        Private _val_ViewAttributes As ViewAttributes
        ''' <summary>
        ''' Created with the object, so DeclaredColumns never returns Nothing and callers add
        ''' columns to this collection directly; while it stays empty, no column list is written.
        ''' </summary>
        Private _val_DeclaredColumns As IColumns = New Columns
        Private _val_IsBeingCreated As Boolean = False

#End Region

#Region " Constructors "

        ''' <summary>
        ''' Passes nothing to the base class, so the request name stays unset; only derived classes
        ''' can reach this constructor.
        ''' </summary>
        Protected Sub New()
        End Sub

        ''' <summary>
        ''' Constructor that creates a basic View DDL request.
        ''' </summary>
        ''' <param name="Name">A <see cref="String">String</see> Name for the request.</param>
        Public Sub New(ByVal Name As String)
            ' The name is handled by SelectRequest, which also supplies the SELECT text that
            ' BuildSQL appends after AS.
            MyBase.New(Name)
        End Sub

#End Region

#Region " Public Properties "

        ''' <summary>
        ''' Gets or Sets the underlying view for this request.
        ''' </summary>
        Public Property View() As IView Implements IViewDDLRequest.View
            Get
                Return _val_View
            End Get
            Set(ByVal Value As IView)
                _val_View = Value
            End Set
        End Property

        ''' <summary>
        ''' Gets or Sets the attributes written in the WITH clause of the view.
        ''' </summary>
        Public Property ViewAttributes() As ViewAttributes Implements IViewDDLRequest.ViewAttributes
            Get
                Return _val_ViewAttributes
            End Get
            Set(ByVal Value As ViewAttributes)
                _val_ViewAttributes = Value
            End Set
        End Property

        ''' <summary>
        ''' Gets the column names declared for the view.
        ''' </summary>
        Public ReadOnly Property DeclaredColumns() As IColumns Implements IViewDDLRequest.DeclaredColumns
            Get
                Return _val_DeclaredColumns
            End Get
        End Property

#End Region

#Region " Protected Properties "

        Protected Property IsBeingCreated() As Boolean
            Get
                Return _val_IsBeingCreated
            End Get
            Set(ByVal Value As Boolean)
                _val_IsBeingCreated = Value
            End Set
        End Property

#End Region

#Region " Protected Methods "

        ''' <summary>
        ''' Builds the view definition in a fixed order: the name, then the declared columns, then
        ''' WITH options, then AS and the base SELECT. For example, view v with columns A and B and
        ''' ENCRYPTION set gives " VIEW v ( A, B ) ", then a new line and "WITH  ENCRYPTION ", then
        ''' a new line and "AS " followed by the select text.
        ''' </summary>
        Protected Overrides Function BuildSQL() As String

            Dim sb As New StringBuilder

            ' The text starts at the VIEW keyword with a leading space; no statement verb is
            ' written by this method.
            sb.Append(" VIEW ")
            sb.Append(Me.View.Name)

            ' IndentLevel is raised before MyBase.BuildSQL is called at the end, so the base call
            ' runs with the deeper level; this method does not lower it again.
            IndentLevel += 1S

            Dim isFirstTime As Boolean
            Dim column As IColumn

            ' The parenthesised list appears only when at least one column was declared, and the
            ' columns keep their collection order.
            If DeclaredColumns.Count > 0 Then
                sb.Append(" ( ")
                isFirstTime = True
                For Each column In DeclaredColumns
                    ' A separator goes before every name except the first, so columns A, B and C
                    ' give "A, B, C" with no trailing comma.
                    If Not isFirstTime Then sb.Append(", ")
                    sb.Append(column.Name)
                    isFirstTime = False
                Next
                sb.Append(" ) ")
            End If

            ' Compared with NONE as a whole value, so the WITH keyword is written whenever any bit
            ' is set.
            If Me.ViewAttributes <> CALNENIX.SqlObjects.ViewAttributes.NONE Then
                sb.Append(Environment.NewLine)
                sb.Append(InsertTabs(0))
                sb.Append("WITH ")
                ' The same flag is reused here, so the separator logic for options starts fresh
                ' after the column list.
                isFirstTime = True

                ' Masking with And tests this single bit and ignores any other options that are
                ' set. For example, ENCRYPTION Or VIEW_METADATA still matches here.
                If (Me.ViewAttributes And CALNENIX.SqlObjects.ViewAttributes.ENCRYPTION) = CALNENIX.SqlObjects.ViewAttributes.ENCRYPTION Then
                    sb.Append(" ENCRYPTION ")
                    isFirstTime = False
                End If

                If (Me.ViewAttributes And CALNENIX.SqlObjects.ViewAttributes.SCHEMABINDING) = CALNENIX.SqlObjects.ViewAttributes.SCHEMABINDING Then
                    ' A comma goes in only when an earlier option was written. With ENCRYPTION and
                    ' SCHEMABINDING set this yields "WITH  ENCRYPTION ,  SCHEMABINDING ".
                    If Not isFirstTime Then sb.Append(", ")
                    sb.Append(" SCHEMABINDING ")
                    isFirstTime = False
                End If

                If (Me.ViewAttributes And CALNENIX.SqlObjects.ViewAttributes.VIEW_METADATA) = CALNENIX.SqlObjects.ViewAttributes.VIEW_METADATA Then
                    If Not isFirstTime Then sb.Append(", ")
                    sb.Append(" VIEW_METADATA ")
                    isFirstTime = False
                End If
            End If

            ' AS is always written on its own new line, whether or not a WITH clause came before
            ' it.
            sb.Append(Environment.NewLine)
            sb.Append(InsertTabs(0))
            sb.Append("AS ")
            ' The base class builds the SELECT body, which becomes the view's query.
            sb.Append(MyBase.BuildSQL())

            Return sb.ToString

        End Function

#End Region

    End Class


#Region " Table Query Expressions "

	''' <summary>
    ''' Represents a BETWEEN expression.
    ''' </summary>
	<Serializable()> _
	Public Class BetweenExpression
		Inherits UnaryExpression
		Implements IBetweenExpression

#Region " Private Data Members "

		''' <summary>
		''' All three parts are rendered with ToString and no null checks, so each must be assigned
		''' before the expression is turned into text.
		''' </summary>
		Private _val_CheckedValue As IUnaryExpression
		Private _val_LowerBound As IUnaryExpression
		Private _val_UpperBound As IUnaryExpression

#End Region

#Region " Constructors "

        Protected Sub New()
        End Sub

		''' <summary>
		''' Assigns through the public properties, so a derived class such as NotBetweenExpression
		''' shares the same storage.
		''' </summary>
		Public Sub New(ByVal checkedValue As IUnaryExpression, ByVal lowerBound As IUnaryExpression, ByVal upperBound As IUnaryExpression)
			Me.CheckedValue = checkedValue
			Me.LowerBound = lowerBound
			Me.UpperBound = upperBound
		End Sub

#End Region

#Region " Public Properties "

		Public Property CheckedValue() As IUnaryExpression Implements IBetweenExpression.CheckedValue
			Get
				Return _val_CheckedValue
			End Get
			Set(ByVal Value As IUnaryExpression)
				_val_CheckedValue = Value
			End Set
		End Property

		Public Property LowerBound() As IUnaryExpression Implements IBetweenExpression.LowerBound
			Get
				Return _val_LowerBound
			End Get
			Set(ByVal Value As IUnaryExpression)
				_val_LowerBound = Value
			End Set
		End Property

		Public Property UpperBound() As IUnaryExpression Implements IBetweenExpression.UpperBound
			Get
				Return _val_UpperBound
			End Get
			Set(ByVal Value As IUnaryExpression)
				_val_UpperBound = Value
			End Set
		End Property

#End Region

#Region " Public Methods "

		Public Overrides Function ToString() As String
			' No parentheses are added. For example, column x with bounds 1 and 10 renders as "x
			' BETWEEN 1 AND 10", and an outer logical expression supplies any grouping.
			Return CheckedValue.ToString & " BETWEEN " & LowerBound.ToString & " AND " & UpperBound.ToString
		End Function

#End Region

	End Class


    ''' <summary>
    ''' Represents a parameter constant object.
    ''' </summary>
    <Serializable()> _
    Public Class ConstantParameterItem
        Inherits UnaryExpression
        Implements IConstantParameterItem

#Region " Private Data Members "

        ''' <summary>
        ''' Kept with the parameter for whoever binds it; ToString does not use it.
        ''' </summary>
        Private _val_ParameterDataType As IDataType
        Private _val_ParameterDirection As System.Data.ParameterDirection
        ''' <summary>
        ''' Stored as Object and never written by ToString, because the SQL text carries only the
        ''' parameter name.
        ''' </summary>
        Private _val_Value As Object

#End Region

#Region " Constructors "

        ''' <summary>
        ''' This constructor should only be called by the New factory method in the 
        ''' Factory public interface.
        ''' </summary>
        ''' <param name="name">A <see cref="String">String</see> that represents the name of the parameter.</param>
        ''' <remarks>
        ''' This is an implementation of the factory method pattern.
        ''' </remarks>
        Friend Sub New(ByVal name As String)
            ' The constructor is Friend, so objects of this class can only be created inside the
            ' same assembly; the name is kept with or without a leading @.
            Me.Name = name
        End Sub

#End Region

#Region " Properties "

        ''' <summary>
        ''' Gets or Sets a DataType for this item.
        ''' </summary>
        Public Property ParameterDataType() As IDataType Implements IConstantParameterItem.ParameterDataType
            Get
                Return _val_ParameterDataType
            End Get
            Set(ByVal Value As IDataType)
                _val_ParameterDataType = Value
            End Set
        End Property

        ''' <summary>
        ''' Gets or Sets the ParameterDirection for this item.
        ''' </summary>
        Public Property ParameterDirection() As System.Data.ParameterDirection Implements IConstantParameterItem.ParameterDirection
            Get
                Return _val_ParameterDirection
            End Get
            Set(ByVal Value As System.Data.ParameterDirection)
                _val_ParameterDirection = Value
            End Set
        End Property

        ''' <summary>
        ''' Gets or Sets the actual value of the parameter constant.
        ''' </summary>
        ''' <value>An <see cref="Object">Object</see> that represents the value of the parameter constant.</value>
        Public Property Value() As Object Implements IConstantParameterItem.Value
            Get
                Return _val_Value
            End Get
            Set(ByVal Value As Object)
                _val_Value = Value
            End Set
        End Property

#End Region

#Region " Public Methods "

        Public Overrides Function ToString() As String

            ' Adds the @ prefix only when it is missing, so "Id" and "@Id" both render as "@Id". A
            ' Name of Nothing makes StartsWith throw.
            Return CStr(IIf(Me.Name.StartsWith("@"), Me.Name, "@" & Me.Name))

        End Function

#End Region

    End Class


    ''' <summary>
    ''' Represents a selected column from a table.
    ''' </summary>
    <Serializable()> _
    Public Class SelectedColumn
        Inherits Column
        Implements ISelectedColumn

#Region " Constructors "

        ''' <summary>
        ''' Leaves the column uninitialised; only derived classes can call it.
        ''' </summary>
        Protected Sub New()
        End Sub

        ''' <summary>
        ''' Constructor that sets the TableName and Name.
        ''' </summary>
        ''' <param name="TableName">A <see cref="String">String</see> representing the name of the table.</param>
        ''' <param name="Name">A <see cref="String">String</see> representing the name of the column.</param>
        Public Sub New(ByVal TableName As String, ByVal Name As String)
            MyBase.New(TableName, Name)
        End Sub

        ''' <summary>
        ''' Constructor that sets the TableName, Name, and Alias.
        ''' </summary>
        ''' <param name="TableName">A <see cref="String">String</see> representing the name of the table.</param>
        ''' <param name="Name">A <see cref="String">String</see> representing the name of the column.</param>
        ''' <param name="Alias">A <see cref="String">String</see> representing the alias of the column.</param>
        Public Sub New(ByVal TableName As String, ByVal Name As String, ByVal [Alias] As String)
            MyBase.New(TableName, Name, [Alias])
        End Sub

        ''' <summary>
        ''' Constructor that sets the TableName, TableAlias, Name, and Alias.
        ''' </summary>
        ''' <param name="TableName">A <see cref="String">String</see> representing the name of the table.</param>
        ''' <param name="TableAlias">A <see cref="String">String</see> representing the alias of the table.</param>
        ''' <param name="Name">A <see cref="String">String</see> representing the name of the column.</param>
        ''' <param name="Alias">A <see cref="String">String</see> representing the alias of the column.</param>
        Public Sub New(ByVal TableName As String, ByVal TableAlias As String, ByVal Name As String, ByVal [Alias] As String)
            MyBase.New(TableName, TableAlias, Name, [Alias])
        End Sub

        ''' <summary>
        ''' Constructor that passes in a parent Table object and sets the Name.
        ''' </summary>
        ''' <param name="Table">A <see cref="ITable">ITable</see> that represents the parent table, which the column belongs.</param>
        ''' <param name="Name">A <see cref="String">String</see> representing the name of the column.</param>
        Public Sub New(ByVal Table As ITable, ByVal Name As String)
            MyBase.New(Table, Name)
        End Sub

        ''' <summary>
        ''' Constructor that passes in a parent Table object and sets the Name and Alias.
        ''' </summary>
        ''' <param name="Table">A <see cref="ITable">ITable</see> that represents the parent table, which the column belongs.</param>
        ''' <param name="Name">A <see cref="String">String</see> representing the name of the column.</param>
        ''' <param name="Alias">A <see cref="String">String</see> representing the alias of the column.</param>
        Public Sub New(ByVal Table As ITable, ByVal Name As String, ByVal [Alias] As String)
            MyBase.New(Table, Name, [Alias])
        End Sub

#End Region

#Region " Public Methods "

        Public Overrides Function ToString() As String

            ' The column part depends on whether the alias equals the name. For Name "Id" with
            ' Alias "Id", QualifiedAlias is used; with Alias "Key", QualifiedName is used, and the
            ' qualified table name always goes first.
            Return QualifiedTableName + "." + CStr(IIf(Name = [Alias], QualifiedAlias, QualifiedName))

        End Function

#End Region

    End Class

    ''' <summary>
    ''' Represents a built in function such as Substring() or UPPER() or SUM() or COUNT()
    ''' Or MAX etc.
    ''' </summary>
    <Serializable()> _
    Public Class InvokeFunctionExpression
        Inherits UnaryExpression
        Implements IInvokeFunctionExpression

#Region " Private Data Members "
        ''' <summary>
        ''' Holds the function arguments in call order; the collection is created with the object,
        ''' so Items is never Nothing.
        ''' </summary>
        Private _val_Items As IUnaryExpressions = New UnaryExpressions
#End Region

#Region " Constructors "

        Protected Sub New()
        End Sub

        ''' <summary>
        ''' Alias is stored on the base object but ToString does not write it, so the caller decides
        ''' where any AS alias goes.
        ''' </summary>
        Public Sub New(ByVal [Alias] As String, ByVal FunctionName As String)
            Me.Alias = [Alias]
            Me.Name = FunctionName
        End Sub

        Public Sub New(ByVal [Alias] As String, ByVal FunctionName As String, ByVal Parameter1 As IUnaryExpression)
            ' Chains to the two-argument constructor so the alias and name are set before the
            ' argument is added.
            Me.New([Alias], FunctionName)
            Me.Items.Add(Parameter1)
        End Sub

        Public Sub New(ByVal [Alias] As String, ByVal FunctionName As String, ByVal Parameter1 As IUnaryExpression, ByVal Parameter2 As IUnaryExpression)
            Me.New([Alias], FunctionName)
            Me.Items.Add(Parameter1)
            Me.Items.Add(Parameter2)
        End Sub

        Public Sub New(ByVal [Alias] As String, ByVal FunctionName As String, ByVal Parameter1 As IUnaryExpression, ByVal Parameter2 As IUnaryExpression, ByVal Parameter3 As IUnaryExpression)
            Me.New([Alias], FunctionName)
            Me.Items.Add(Parameter1)
            Me.Items.Add(Parameter2)
            Me.Items.Add(Parameter3)
        End Sub

#End Region

#Region " Properties "

        Public ReadOnly Property Items() As IUnaryExpressions Implements IInvokeFunctionExpression.Items
            Get
                Return _val_Items
            End Get
        End Property

#End Region

#Region " Public Methods "

        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder
            Dim result As Object
            Dim isFirstTime As Boolean

            ' Output is the name followed directly by a parenthesised argument list. For example,
            ' "SUM" with one column argument x gives "SUM(x)".
            sb.Append(Me.Name)
            sb.Append("(")

            isFirstTime = True
            For Each result In Me.Items
                ' Commas go between arguments only. An empty Items collection still yields empty
                ' parentheses, such as "NOW()".
                If Not isFirstTime Then sb.Append(", ")
                sb.Append(result.ToString)
                isFirstTime = False
            Next

            sb.Append(")")
            Return sb.ToString()
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Represents an IN expression.
    ''' </summary>
    <Serializable()> _
    Public Class IsInExpression
        Inherits UnaryExpression
        Implements IIsInExpression

#Region " Private Data Members "

        Private _val_CheckedValue As IUnaryExpression
        ''' <summary>
        ''' Created with the object, so callers add the values of the list straight to Items.
        ''' </summary>
        Private _val_Items As IUnaryExpressions = New UnaryExpressions

#End Region

#Region " Constructors "

        Protected Sub New()
        End Sub

        ''' <summary>
        ''' Only the tested value is taken here; list values must be added to Items afterwards, or
        ''' ToString throws.
        ''' </summary>
        Public Sub New(ByVal checkedValue As IUnaryExpression)
            Me.CheckedValue = checkedValue
        End Sub

#End Region

#Region " Properties "

        Public Property CheckedValue() As IUnaryExpression Implements IIsInExpression.CheckedValue
            Get
                Return _val_CheckedValue
            End Get
            Set(ByVal Value As IUnaryExpression)
                _val_CheckedValue = Value
            End Set
        End Property

        Public ReadOnly Property Items() As IUnaryExpressions Implements IIsInExpression.Items
            Get
                Return _val_Items
            End Get
        End Property

#End Region

#Region " Public Methods "

        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder
            Dim result As Object
            Dim isFirstTime As Boolean

            ' An empty list is rejected before anything is written, because "IN ()" is not valid
            ' SQL.
            If Me.Items.Count <= 0 Then Throw New ApplicationException("You must specify at least one item in order to use the IN statement.")

            sb.Append(Me.CheckedValue.ToString)
            ' The opening keyword and parenthesis come from an overridable method, so
            ' NotInExpression can change only the keyword and reuse the rest of this method.
            sb.Append(Me.GetInClause)

            isFirstTime = True
            For Each result In Me.Items
                If Not isFirstTime Then sb.Append(", ")
                ' Values are joined with ", " in collection order. For example, x with items 1 and
                ' 2 gives "x IN (1, 2)".
                sb.Append(result.ToString)
                isFirstTime = False
            Next

            sb.Append(")")

            Return sb.ToString()
        End Function

        ''' <summary>
        ''' The returned text must end with an open parenthesis, because ToString closes the list
        ''' with ")" after the items.
        ''' </summary>
        Protected Overridable Function GetInClause() As String
            Return " IN ("
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Represents a NOT BETWEEN expression.
    ''' </summary>
    <Serializable()> _
    Public Class NotBetweenExpression
        Inherits BetweenExpression
        Implements INotBetweenExpression

#Region " Constructors "

        ''' <summary>
        ''' Leaves all three parts unset; only derived classes can call it.
        ''' </summary>
        Protected Sub New()
        End Sub

        Public Sub New(ByVal checkedValue As IUnaryExpression, ByVal lowerBound As IUnaryExpression, ByVal upperBound As IUnaryExpression)
            MyBase.New(checkedValue, lowerBound, upperBound)
        End Sub

#End Region

#Region " Public Methods "

        Public Overrides Function ToString() As String
            ' Reads the same three properties as BetweenExpression and differs only in the
            ' keyword, giving for example "x NOT BETWEEN 1 AND 10".
            Return CheckedValue.ToString & " NOT BETWEEN " & LowerBound.ToString & " AND " & UpperBound.ToString
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Represents a NOT IN expression.
    ''' </summary>
    <Serializable()> _
    Public Class NotInExpression
        Inherits IsInExpression
        Implements INotInExpression

#Region " Constructors "

        Protected Sub New()
        End Sub

        Public Sub New(ByVal checkedValue As IUnaryExpression)
            ' VB names are not case sensitive, so CheckedValue here is the constructor parameter,
            ' which is passed on to the base constructor.
            MyBase.New(CheckedValue)
        End Sub

#End Region

#Region " Public Methods "

        ''' <summary>
        ''' Replaces only the opening keyword. The empty-list check and the item loop in
        ''' IsInExpression.ToString still apply, so "x NOT IN (1, 2)" is built the same way.
        ''' </summary>
        Protected Overrides Function GetInClause() As String
            Return " NOT IN ("
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Represents a SOME, ANY, or ALL SQL reserved function.
    ''' </summary>
    ''' <remarks>
    ''' SOME - Used to compare a scalar value with a single-column set of values.
    ''' ALL - Used to compare a scalar value with a single-column set of values.
    ''' ANY - Used to compare a scalar value with a single-column set of values.
    ''' </remarks>
    <Serializable()> _
    Public Class SomeAnyAllExpression
        Inherits UnaryExpression
        Implements ISomeAnyAllExpression

#Region " Private Data Members "

        Private _val_CheckedValue As IUnaryExpression
        ''' <summary>
        ''' Only the six comparison operators are accepted when rendering. Any other value of this
        ''' enum makes ToString throw NotSupportedException.
        ''' </summary>
        Private _val_ComparisonOperator As SqlBinaryLogicalOperators
        ''' <summary>
        ''' Written out by its enum member name, so the member names here become the SQL keyword.
        ''' </summary>
        Private _val_OperationType As SqlSomeAnyAllOperationTypes
        ''' <summary>
        ''' Rendered with its own ToString; a SubSelectExpression supplies the surrounding
        ''' parentheses.
        ''' </summary>
        Private _val_SubSelect As ISubSelectExpression

#End Region

#Region " Constructors "

        Protected Sub New()
        End Sub

        ''' <summary>
        ''' Leaves CheckedValue and SubSelect as Nothing. Both must be assigned before ToString,
        ''' which reads them without checks.
        ''' </summary>
        Public Sub New(ByVal comparisonOperator As SqlBinaryLogicalOperators, ByVal operationType As SqlSomeAnyAllOperationTypes)
            Me.ComparisonOperator = comparisonOperator
            Me.OperationType = operationType
        End Sub

        Public Sub New(ByVal comparisonOperator As SqlBinaryLogicalOperators, ByVal operationType As SqlSomeAnyAllOperationTypes, ByVal checkedValue As IUnaryExpression, ByVal subSelect As ISubSelectExpression)
            Me.New(comparisonOperator, operationType)
            Me.CheckedValue = checkedValue
            Me.SubSelect = subSelect
        End Sub

#End Region

#Region " Properties "

        Public Property CheckedValue() As IUnaryExpression Implements ISomeAnyAllExpression.CheckedValue
            Get
                Return _val_CheckedValue
            End Get
            Set(ByVal Value As IUnaryExpression)
                _val_CheckedValue = Value
            End Set
        End Property

        Public Property ComparisonOperator() As SqlBinaryLogicalOperators Implements ISomeAnyAllExpression.ComparisonOperator
            Get
                Return _val_ComparisonOperator
            End Get
            Set(ByVal Value As SqlBinaryLogicalOperators)
                _val_ComparisonOperator = Value
            End Set
        End Property

        Public Property OperationType() As SqlSomeAnyAllOperationTypes Implements ISomeAnyAllExpression.OperationType
            Get
                Return _val_OperationType
            End Get
            Set(ByVal Value As SqlSomeAnyAllOperationTypes)
                _val_OperationType = Value
            End Set
        End Property

        Public Property SubSelect() As ISubSelectExpression Implements ISomeAnyAllExpression.SubSelect
            Get
                Return _val_SubSelect
            End Get
            Set(ByVal Value As ISubSelectExpression)
                _val_SubSelect = Value
            End Set
        End Property

#End Region

#Region " Public Methods "

        Public Overrides Function ToString() As String

            ' The initial "=" is always replaced or never used: every listed operator sets its own
            ' symbol, and every other value throws.
            Dim result As String = "="
            Dim sb As New System.Text.StringBuilder

            Select Case ComparisonOperator
                Case SqlBinaryLogicalOperators.Equals
                    result = "="
                Case SqlBinaryLogicalOperators.GreaterThan
                    result = ">"
                Case SqlBinaryLogicalOperators.GreaterThanorEqual
                    result = ">="
                Case SqlBinaryLogicalOperators.LessThan
                    result = "<"
                Case SqlBinaryLogicalOperators.LessThanorEqual
                    result = "<="
                Case SqlBinaryLogicalOperators.NotEqualTo
                    result = "<>"
                Case Else
                    ' Logical operators such as And, Or and Like are rejected here, because they
                    ' cannot precede SOME, ANY or ALL.
                    Throw New System.NotSupportedException
            End Select

            sb.Append(Me.CheckedValue.ToString)
            sb.Append(" ")
            sb.Append(result)
            sb.Append(" ")
            ' The "g" format writes the member name of a defined enum value and the number of an
            ' undefined one.
            sb.Append(System.Enum.Format(GetType(SqlSomeAnyAllOperationTypes), Me.OperationType, "g"))
            sb.Append(" ")
            ' For example, value x with GreaterThan and a subselect renders as "x > " followed by
            ' the operation name and "(" plus the inner SQL plus ")".
            sb.Append(Me.SubSelect.ToString)

            Return sb.ToString

        End Function

#End Region

    End Class


#End Region


#Region " SQL Expressions "

    ''' <summary>
    ''' Represents a SQL Statement with two operands.
    ''' </summary>
    <Serializable()> _
    Public Class SqlBinaryLogicalExpression
        Inherits UnaryExpression
        Implements ISqlBinaryLogicalExpression

#Region " Private Data Members "

        ''' <summary>
        ''' Holds the operands; more than two are allowed, and all of them are joined with the same
        ''' operator.
        ''' </summary>
        Private _val_Items As IUnaryExpressions = New UnaryExpressions
        Private _val_Operator As SqlBinaryLogicalOperators

#End Region

#Region " Constructors "

        Protected Sub New()
        End Sub

        ''' <summary>
        ''' Operands are added to Items afterwards; until then ToString returns an empty string.
        ''' </summary>
        Public Sub New(ByVal [operator] As SqlBinaryLogicalOperators)
            Me.Operator = [operator]
        End Sub

        Public Sub New(ByVal [operator] As SqlBinaryLogicalOperators, ByVal expression1 As IUnaryExpression, ByVal expression2 As IUnaryExpression)
            Me.Operator = [operator]
            Me.Items.Add(expression1)
            Me.Items.Add(expression2)
        End Sub

#End Region

#Region " Properties "

        Public ReadOnly Property Items() As IUnaryExpressions Implements ISqlBinaryLogicalExpression.Items
            Get
                Return _val_Items
            End Get
        End Property

        Public Property [Operator]() As SqlBinaryLogicalOperators Implements ISqlBinaryLogicalExpression.Operator
            Get
                Return _val_Operator
            End Get
            Set(ByVal Value As SqlBinaryLogicalOperators)
                _val_Operator = Value
            End Set
        End Property

#End Region

#Region " Public Methods "

        Public Overrides Function ToString() As String

            ' Zero operands give an empty string, and one operand is returned alone without
            ' parentheses, so a condition list that has not been filled yet leaves no stray
            ' operator.
            If Me.Items.Count <= 0 Then
                Return String.Empty
            ElseIf Me.Items.Count = 1 Then
                Return Me.Items.Item(0).ToString
            End If

            ' Equals has no case below, so it and any other unlisted operator keep this default
            ' "=".
            Dim op As String = "="

            Select Case Me.Operator
                Case SqlBinaryLogicalOperators.And
                    op = "AND"
                Case SqlBinaryLogicalOperators.GreaterThan
                    op = ">"
                Case SqlBinaryLogicalOperators.GreaterThanorEqual
                    op = ">="
                Case SqlBinaryLogicalOperators.LessThan
                    op = "<"
                Case SqlBinaryLogicalOperators.LessThanorEqual
                    op = "<="
                Case SqlBinaryLogicalOperators.Like
                    op = "LIKE"
                Case SqlBinaryLogicalOperators.NotEqualTo
                    op = "<>"
                Case SqlBinaryLogicalOperators.NotLike
                    op = "NOT LIKE"
                Case SqlBinaryLogicalOperators.Or
                    op = "OR"
            End Select

            Dim result As Object
            Dim isFirstTime As Boolean
            Dim sb As New System.Text.StringBuilder

            isFirstTime = True

            ' Two or more operands are wrapped in one pair of parentheses. For example, And over
            ' a, b and c gives "(a AND b AND c)", and nested expressions nest their parentheses.
            sb.Append("(")

            For Each result In Me.Items

                If Not isFirstTime Then sb.Append(" " + op + " ")
                sb.Append(result.ToString)
                isFirstTime = False

            Next

            sb.Append(")")

            Return sb.ToString

        End Function

#End Region

    End Class


    ''' <summary>
    ''' Represents a SQL binary math expression.
    ''' </summary>
    <Serializable()> _
    Public Class SqlBinaryExpression
        Inherits UnaryExpression
        Implements ISqlBinaryExpression

#Region " Private Data Members "

        ''' <summary>
        ''' Holds the operands in order, which matters for Divide, Substract and Modulo.
        ''' </summary>
        Private _val_Items As IUnaryExpressions = New UnaryExpressions
        Private _val_Operator As SqlBinaryMathOperators

#End Region

#Region " Constructors "

        Protected Sub New()
        End Sub

        ''' <summary>
        ''' Constructor that sets the math Operator.
        ''' </summary>
        ''' <param name="operator">A <see cref="SqlBinaryMathOperators">SqlBinaryMathOperators set to a value</see>.</param>
        Public Sub New(ByVal [operator] As SqlBinaryMathOperators)
            Me.Operator = [operator]
        End Sub

        ''' <summary>
        ''' Constructor that sets the Alias, math Operator, and two expressions.
        ''' </summary>
        ''' <param name="alias">A <see cref="String">String</see> representing the alias of the expression.</param>
        ''' <param name="operator">A <see cref="SqlBinaryMathOperators">SqlBinaryMathOperators set to a value</see>.</param>
        ''' <param name="expression1">A <see cref="IUnaryExpression">IUnaryExpression</see> that represents an expression.</param>
        ''' <param name="expression2">A <see cref="IUnaryExpression">IUnaryExpression</see> that represents an expression.</param>
        Public Sub New(ByVal [alias] As String, ByVal [operator] As SqlBinaryMathOperators, ByVal expression1 As IUnaryExpression, ByVal expression2 As IUnaryExpression)
            ' Alias is stored on the base object but ToString does not write it.
            Me.Alias = [alias]
            Me.Operator = [operator]
            Me.Items.Add(expression1)
            Me.Items.Add(expression2)
        End Sub

#End Region

#Region " Properties "

        Public ReadOnly Property Items() As IUnaryExpressions Implements ISqlBinaryExpression.Items
            Get
                Return _val_Items
            End Get
        End Property

        Public Property [Operator]() As SqlBinaryMathOperators Implements ISqlBinaryExpression.Operator
            Get
                Return _val_Operator
            End Get
            Set(ByVal Value As SqlBinaryMathOperators)
                _val_Operator = Value
            End Set
        End Property

#End Region

#Region " Public Methods "

        Public Overrides Function ToString() As String

            ' Same rules as the logical form: no operands give an empty string, and a single
            ' operand is returned as it is, without parentheses.
            If Me.Items.Count <= 0 Then
                Return String.Empty
            ElseIf Me.Items.Count = 1 Then
                Return Me.Items.Item(0).ToString
            End If

            ' Add has no case below, so addition, and any other unlisted operator, uses this
            ' default "+".
            Dim op As String = "+"

            Select Case Me.Operator
                Case SqlBinaryMathOperators.BitwiseAnd
                    op = "&"
                Case SqlBinaryMathOperators.BitwiseExclusiveOr
                    op = "^"
                Case SqlBinaryMathOperators.BitwiseOr
                    op = "|"
                Case SqlBinaryMathOperators.Divide
                    op = "/"
                Case SqlBinaryMathOperators.Modulo
                    op = "%"
                Case SqlBinaryMathOperators.Multiply
                    op = "*"
                Case SqlBinaryMathOperators.Substract
                    op = "-"
            End Select

            Dim result As Object
            Dim isFirstTime As Boolean
            Dim sb As New System.Text.StringBuilder

            isFirstTime = True

            ' For example, Multiply with a and b gives "(a * b)". The parentheses keep precedence
            ' intact when this text sits inside a larger expression.
            sb.Append("(")

            For Each result In Me.Items

                If Not isFirstTime Then sb.Append(" " + op + " ")
                sb.Append(result.ToString)
                isFirstTime = False

            Next

            sb.Append(")")

            Return sb.ToString

        End Function

#End Region

    End Class


    ''' <summary>
    ''' Represents a unary SQL statement.
    ''' </summary>
    <Serializable()> _
    Public Class SqlUnaryLogicalExpression
        Inherits UnaryExpression
        Implements ISqlUnaryLogicalExpression

#Region " Private Data Members "

        Private _val_Expression As IUnaryExpression
        Private _val_Operator As SqlUnaryLogicalOperators

#End Region

#Region " Constructors "

        Protected Sub New()
        End Sub

        ''' <summary>
        ''' Constructor that sets the unary operator and expression.
        ''' </summary>
        ''' <param name="operator">A <see cref="SqlUnaryLogicalOperators">SqlUnaryLogicalOperators set to a value</see> value.</param>
        ''' <param name="expression">A <see cref="IUnaryExpression">IUnaryExpression</see> object set to a value.</param>
        Public Sub New(ByVal [operator] As SqlUnaryLogicalOperators, ByVal expression As IUnaryExpression)
            ' Both values must be set before ToString: the operator picks the form, and the
            ' expression is read without a null check.
            Me.Operator = [operator]
            Me.Expression = expression
        End Sub

#End Region

#Region " Properties "

        Public Property Expression() As IUnaryExpression Implements ISqlUnaryLogicalExpression.Expression
            Get
                Return _val_Expression
            End Get
            Set(ByVal Value As IUnaryExpression)
                _val_Expression = Value
            End Set
        End Property

        Public Property [Operator]() As SqlUnaryLogicalOperators Implements ISqlUnaryLogicalExpression.Operator
            Get
                Return _val_Operator
            End Get
            Set(ByVal Value As SqlUnaryLogicalOperators)
                _val_Operator = Value
            End Set
        End Property

#End Region

#Region " Public Methods "

        Public Overrides Function ToString() As String

            ' Each supported operator returns straight away. Only an operator not listed reaches
            ' the throw after the Select.
            Select Case Me.Operator

                Case SqlUnaryLogicalOperators.Exists
                    ' No parentheses are added, because the operand is usually a
                    ' SubSelectExpression that brings its own.
                    Return "EXISTS " + Me.Expression.ToString

                Case SqlUnaryLogicalOperators.IsNotNull
                    ' The null tests wrap themselves in parentheses so they can be combined
                    ' safely. For example, column x gives "(x IS NOT NULL)".
                    Return "(" + Me.Expression.ToString + " IS NOT NULL)"

                Case SqlUnaryLogicalOperators.IsNull
                    Return "(" + Me.Expression.ToString + " IS NULL)"

                Case SqlUnaryLogicalOperators.Not
                    ' NOT adds no parentheses of its own and relies on the operand's text, such as
                    ' the parentheses of a binary logical expression.
                    Return "NOT " + Me.Expression.ToString

            End Select

            ' Reached only when the operator matched none of the four cases above.
            Throw New System.NotSupportedException("The operator is not supported.")

        End Function

#End Region

    End Class


    ''' <summary>
    ''' Represents the SubSelectExpression.
    ''' </summary>
    <Serializable()> _
    Public Class SubSelectExpression
        Inherits UnaryExpression
        Implements ISubSelectExpression

#Region " Private Data Memebers "

        Private _val_SubSelectRequest As ISelectRequest

#End Region

#Region " Constructors "

        Protected Sub New()
        End Sub

        ''' <summary>
        ''' The alias is stored on the base object; ToString does not write it.
        ''' </summary>
        Public Sub New(ByVal [Alias] As String, ByVal SelectRequest As ISelectRequest)
            Me.Alias = [Alias]
            Me.SubSelectRequest = SelectRequest
        End Sub

#End Region

#Region " Properties "

        Public Property SubSelectRequest() As ISelectRequest Implements ISubSelectExpression.SubSelectRequest
            Get
                Return _val_SubSelectRequest
            End Get
            Set(ByVal Value As ISelectRequest)
                _val_SubSelectRequest = Value
            End Set
        End Property

#End Region

#Region " Public Methods "

        Public Overrides Function ToString() As String
            ' Reads the request's SQL each time it is called, so later changes to the inner
            ' request appear in the output.
            Return "(" & Me.SubSelectRequest.SQL & ")"
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Represents a unary expression.  UnaryExpressions should be used on the left
    ''' side and right side of any condition with the exception of the SelectedColumn
    ''' UnaryExpression.
    ''' </summary>
    <Serializable()> _
    Public Class UnaryExpression
        Inherits BaseSQLObject
        Implements IUnaryExpression

    End Class

    ''' <summary>
    ''' Represents a UNION expression.
    ''' </summary>
    <Serializable()> _
    Public Class UnionSelectExpression
        Inherits UnaryExpression
        Implements IUnionSelectExpression

#Region " Private Data Memebers "

        ''' <summary>
        ''' Created with the object; the constructor adds two requests, and more can be added to be
        ''' joined in order.
        ''' </summary>
        Private _val_SelectRequests As ISelectRequests = New SelectRequests
        ''' <summary>
        ''' Applies to every separator: when set, each UNION becomes UNION ALL.
        ''' </summary>
        Private _val_All As Boolean

#End Region

#Region " Constructors "

        Protected Sub New()
        End Sub

        Public Sub New(ByVal [Alias] As String, ByVal SelectRequest1 As ISelectRequest, ByVal SelectRequest2 As ISelectRequest)
            Me.Alias = [Alias]
            Me.SelectRequests.Add(SelectRequest1)
            Me.SelectRequests.Add(SelectRequest2)
        End Sub

#End Region

#Region " Properties "

        Public ReadOnly Property SelectRequests() As ISelectRequests Implements IUnionSelectExpression.SelectRequests
            Get
                Return _val_SelectRequests
            End Get
        End Property

        Public Overrides Function ToString() As String

            Dim sb As New System.Text.StringBuilder
            For Each selectRequest As ISelectRequest In Me.SelectRequests
                ' The separator depends on whether any text has been written yet. The first
                ' request gets no UNION before it, and an earlier request whose SQL is empty also
                ' leaves no separator before the next one.
                If sb.Length > 0 Then
                    sb.Append(" UNION ")
                    If All Then sb.Append("ALL ")
                End If
                sb.Append(selectRequest.SQL)
            Next

            ' For example, two requests S1 and S2 with All set give "(S1 UNION ALL S2)".
            Return "(" + sb.ToString + ")"
        End Function

        Public Property All() As Boolean Implements IUnionSelectExpression.All
            Get
                Return _val_All
            End Get
            Set(ByVal Value As Boolean)
                _val_All = value
            End Set
        End Property
#End Region
    End Class

#End Region

End Namespace
