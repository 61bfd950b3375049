' Keeps an ordered list of BusinessObjects and a DataTable holding their rows, with a schema built
' lazily by InitializeSchema. Fill turns the Filter's items into a SqlObjects SelectRequest, using
' the schema for column names and value conversion. It runs the request through App.Execute, and
' Load copies each result row into the table and makes its object with CreateItem. A new object
' gets its row through NewRow, which also appends it to the list. Sort and FindObject compare
' property values with ValueComparer. BusinessContext falls back from the collection's own context
' to the parent object's, then to App.Context.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports CALNENIX.Enumerations
Imports CALNENIX.SqlObjects

Namespace Core

    ''' <summary>
    ''' A collection of business objects read from the table its schema names. Fill selects the rows
    ''' that meet the filter (a SqlObjects select executed through App) and makes one object per row.
    ''' </summary>
    <Serializable()>
    Public MustInherit Class BusinessObjectCollection
        Implements IBusinessObjectCollection

        ''' <summary>
        ''' The order of this list is the collection's order; Sort rearranges it and Remove drops
        ''' from it, but neither touches _Table.
        ''' </summary>
        Private ReadOnly _Items As New List(Of BusinessObject)
        ''' <summary>
        ''' Holds the rows of the items. A non-append Load replaces it with an empty clone of the
        ''' result's structure.
        ''' </summary>
        Private _Table As New DataTable
        Private _Schema As Core.Schema
        Private ReadOnly _Filter As New Filter
        ''' <summary>
        ''' Created on first use by SearchObject and not serialized.
        ''' </summary>
        <NonSerialized()> Private _SearchObject As SearchObject
        Private ReadOnly _ValidationIssues As New Validation.IssuesCollection
        Private _FillMode As CollectionFillModeEnum = CollectionFillModeEnum.All
        Private _Name As String
        <NonSerialized()> Private _ParentObject As IBusinessObject
        Private _BusinessContext As BusinessContext
        ''' <summary>
        ''' SQL text of the last non-append fill, used by Fill to skip an identical repeat; Nothing
        ''' after an append.
        ''' </summary>
        Private _FilledBy As String

        ''' <summary>
        ''' Raised when a fill asked for it has cleared the items.
        ''' </summary>
        Public Event AfterCollectionReset()

#Region " Constructors "

        Protected Sub New()
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        End Sub

        ''' <summary>
        ''' A collection working for the organization unit OrgId/OrgUnitId.
        ''' </summary>
        Protected Sub New(ByVal OrgId As String, ByVal OrgUnitId As String)
            ' The user is taken from App.Context when the collection is made; only the
            ' organization unit comes from the arguments.
            _BusinessContext = New BusinessContext(OrgId, OrgUnitId, Global.App.Context.UserId)
        End Sub

        ''' <summary>
        ''' The collection Name of ParentObject.
        ''' </summary>
        Protected Sub New(ByVal Name As String, ByVal ParentObject As IBusinessObject)
            _Name = Name
            _ParentObject = ParentObject
        End Sub

#End Region

#Region " Schema and items "

        ''' <summary>
        ''' Sets the table name and the properties of the collection's schema.
        ''' </summary>
        Protected Overridable Sub InitializeSchema()
        End Sub

        Protected Friend ReadOnly Property Schema As Core.Schema
            Get
                ' _Schema is assigned before InitializeSchema runs, so an override that reads
                ' Schema gets this same instance instead of recursing.
                If _Schema Is Nothing Then
                    _Schema = New Core.Schema
                    InitializeSchema()
                End If
                Return _Schema
            End Get
        End Property

        ''' <summary>
        ''' The object for a row of the collection's table; a new object when Row is Nothing.
        ''' </summary>
        Protected MustOverride Function CreateItem(ByVal Row As DataRow) As BusinessObject

        ''' <summary>
        ''' A new row of the collection's table for the new object Item, which joins the items at the end.
        ''' </summary>
        Friend Function NewRow(ByVal Item As BusinessObject) As DataRow
            ' Columns from the schema are added first so the new row has them. The row joins the
            ' table, and the item joins the list, before the caller builds the row's values.
            BusinessObject.AddSchemaColumns(_Table, Schema)
            Dim Row As DataRow = _Table.NewRow()
            _Table.Rows.Add(Row)
            _Items.Add(Item)
            Return Row
        End Function

        Public ReadOnly Property Name As String
            Get
                ' The name also names the SelectRequest and appears in read errors.
                If String.IsNullOrEmpty(_Name) Then Return Me.GetType().Name
                Return _Name
            End Get
        End Property

        Public ReadOnly Property ParentObject As IBusinessObject
            Get
                Return _ParentObject
            End Get
        End Property

        Public Property BusinessContext As BusinessContext
            Get
                ' Resolution order: context set on the collection, then the parent object's
                ' context, then App.Context.
                If _BusinessContext IsNot Nothing Then Return _BusinessContext
                Dim Parent As BusinessObject = TryCast(_ParentObject, BusinessObject)
                If Parent IsNot Nothing Then Return Parent.BusinessContext
                Return Global.App.Context
            End Get
            Set(ByVal value As BusinessContext)
                _BusinessContext = value
            End Set
        End Property

        Public ReadOnly Property Count As Integer Implements IBusinessObjectCollection.Count
            Get
                Return _Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal nIndex As Integer) As IBusinessObject Implements IBusinessObjectCollection.Item
            Get
                Return _Items(nIndex)
            End Get
        End Property

        Public ReadOnly Property ValidationIssues As Validation.IIssuesCollection Implements IBusinessObjectCollection.ValidationIssues
            Get
                Return _ValidationIssues
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' Enumerates a snapshot array, so removing items during a For Each loop does not break
            ' the loop.
            Return _Items.ToArray().GetEnumerator()
        End Function

        ''' <summary>
        ''' A new object added at the end of the collection.
        ''' </summary>
        Public Function AddNew() As BusinessObject
            ' AddNew adds nothing itself. The object joins the list only if CreateItem builds it
            ' through a constructor that calls NewRow, as BusinessObject's container constructor
            ' does.
            Return CreateItem(Nothing)
        End Function

        Public Sub Remove(ByVal Item As IBusinessObject)
            ' An item that is not a BusinessObject, or not in the list, gives index -1 and nothing
            ' happens.
            Dim Index As Integer = _Items.IndexOf(TryCast(Item, BusinessObject))
            If Index >= 0 Then RemoveItem(Index)
        End Sub

        ''' <summary>
        ''' Takes the object at Index out of the collection and marks it deleted.
        ''' </summary>
        Protected Overridable Sub RemoveItem(ByVal Index As Integer)
            ' The object's row stays in _Table; only the list and the object's state change.
            Dim Removed As BusinessObject = _Items(Index)
            _Items.RemoveAt(Index)
            Removed.MarkDeleted()
        End Sub

#End Region

#Region " Filter, fill, sort, find "

        Public ReadOnly Property Filter As IFilter Implements IBusinessObjectCollection.Filter
            Get
                Return _Filter
            End Get
        End Property

        Public ReadOnly Property SearchObject As ISearchObject Implements IBusinessObjectCollection.SearchObject
            Get
                If _SearchObject Is Nothing Then _SearchObject = New SearchObject(Me)
                Return _SearchObject
            End Get
        End Property

        Public Property FillMode As CollectionFillModeEnum Implements IBusinessObjectCollection.FillMode
            Get
                Return _FillMode
            End Get
            Set(ByVal value As CollectionFillModeEnum)
                _FillMode = value
            End Set
        End Property

        Public Sub Fill() Implements IBusinessObjectCollection.Fill
            ' Default fill replaces the items, always reads, and raises no reset event; Load still
            ' clears the items.
            Fill(False, True, False)
        End Sub

        Public Sub Fill(ByVal Append As Boolean, ByVal Force As Boolean, ByVal RaiseReset As Boolean) Implements IBusinessObjectCollection.Fill
            Dim Request As SelectRequest = BuildSelectRequest(_Filter.Items)
            Dim Query As String = Request.DebugSQL
            ' Skipped only when neither forced nor appending and the SQL text equals the last
            ' fill's, so a changed filter always reads again.
            If Not Force AndAlso Not Append AndAlso String.Equals(Query, _FilledBy, StringComparison.Ordinal) Then Return
            ' The read happens before anything is cleared, so a failing read throws and leaves the
            ' items as they were.
            Dim Rows As DataTable = Execute(Request)
            If Not Append AndAlso RaiseReset Then
                _Items.Clear()
                RaiseEvent AfterCollectionReset()
            End If
            Load(Rows, Append)
            ' After an append the remembered query is dropped, so the next non-forced fill reads
            ' even if its text matches.
            _FilledBy = If(Append, Nothing, Query)
        End Sub

        ''' <summary>
        ''' The rows of the collection's table that meet Conditions.
        ''' </summary>
        Friend Function [Select](ByVal Conditions As IEnumerable(Of FilterItem)) As DataTable
            ' Reads rows without touching the items or _Table.
            Return Execute(BuildSelectRequest(Conditions))
        End Function

        ''' <summary>
        ''' Makes one object per row of Rows, after the items already there when Append is True,
        ''' in their place otherwise.
        ''' </summary>
        Friend Sub Load(ByVal Rows As DataTable, ByVal Append As Boolean)
            If Not Append Then
                _Items.Clear()
                ' A replacing load starts from the result's columns with no rows.
                _Table = Rows.Clone()
            Else
                ' An appending load adds any new result columns. Columns _Table has but the result
                ' lacks get DBNull at 761.
                For Each Column As DataColumn In Rows.Columns
                    If Not _Table.Columns.Contains(Column.ColumnName) Then _Table.Columns.Add(Column.ColumnName, Column.DataType)
                Next
            End If
            For Each Row As DataRow In Rows.Rows
                ' Values are laid out in _Table's column order, whatever order the result uses.
                Dim Values(_Table.Columns.Count - 1) As Object
                For i As Integer = 0 To _Table.Columns.Count - 1
                    Dim ColumnName As String = _Table.Columns(i).ColumnName
                    Values(i) = If(Rows.Columns.Contains(ColumnName), Row(ColumnName), DBNull.Value)
                Next
                ' With acceptChanges True the loaded row is Unchanged, as a row read from the
                ' database is.
                Dim Loaded As DataRow = _Table.LoadDataRow(Values, True)
                _Items.Add(CreateItem(Loaded))
            Next
        End Sub

        Protected Overridable Function BuildSelectRequest(ByVal Conditions As IEnumerable(Of FilterItem)) As SelectRequest
            Dim TableName As String = Schema.TableName
            ' A schema without a table name cannot be read and fails here before any SQL is built.
            If String.IsNullOrEmpty(TableName) Then
                Throw New InvalidOperationException(String.Format("The schema of {0} names no table.", Me.GetType().FullName))
            End If
            Dim Request As New SelectRequest(Name)
            Request.Tables.Item(Request.Tables.Add(TableName)).ResultColumns.SelectAllColumns = True
            Dim Index As Integer = 0
            For Each Condition As FilterItem In Conditions
                Dim ColumnName As String = Schema.GetColumnName(Condition.PropertyName)
                Dim Value As Object = Condition.Value
                Dim Info As PropertyInfoBase = Schema.GetPropertyInfo(Condition.PropertyName)
                If Info IsNot Nothing Then Value = Info.ToColumnValue(Value)
                ' Parameter names get the condition's position so repeated columns stay distinct;
                ' two conditions on ORG_ID give ORG_ID_0 and ORG_ID_1. Values are converted by the
                ' property's ToColumnValue, as Setter does when writing.
                Request.Parameters.Add(TableName, ColumnName, String.Format("{0}_{1}", ColumnName, Index), Value, ParameterDirection.Input, ToQueryOperatorType(Condition.QueryOperator))
                Index += 1
            Next
            Return Request
        End Function

        Private Shared Function ToQueryOperatorType(ByVal QueryOperator As QueryOperatorEnum) As QueryOperatorType
            Select Case QueryOperator
                Case QueryOperatorEnum.Equals : Return QueryOperatorType.Equals
                Case QueryOperatorEnum.NotEqualTo : Return QueryOperatorType.NotEqualTo
                Case QueryOperatorEnum.GreaterThan : Return QueryOperatorType.GreaterThan
                Case QueryOperatorEnum.GreaterThanOrEqual : Return QueryOperatorType.GreaterThanorEqual
                Case QueryOperatorEnum.LessThan : Return QueryOperatorType.LessThan
                Case QueryOperatorEnum.LessThanOrEqual : Return QueryOperatorType.LessThanorEqual
                Case QueryOperatorEnum.StartsWith : Return QueryOperatorType.StartsWith
                Case QueryOperatorEnum.EndsWith : Return QueryOperatorType.EndsWith
                Case QueryOperatorEnum.Contains : Return QueryOperatorType.Contains
                Case QueryOperatorEnum.IsNull : Return QueryOperatorType.IsNull
                Case QueryOperatorEnum.NotNull : Return QueryOperatorType.NotNull
                ' Any operator not mapped above stops the read with NotSupportedException instead
                ' of being sent to the query.
                Case Else
                    Throw New NotSupportedException(String.Format("A collection filter cannot use the operator {0}.", QueryOperator))
            End Select
        End Function

        Private Shared Function Execute(ByVal Request As SelectRequest) As DataTable
            Dim Result As IQueryResult = Global.App.Execute(Request)
            ' A failed query becomes an InvalidOperationException carrying the request name and
            ' the result's message; only the first table of a success is used.
            If Not Result.Success Then
                Throw New InvalidOperationException(String.Format("Reading {0} failed: {1}", Request.Name, Result.UserFriendErrorMessage))
            End If
            Return Result.DataSet.Tables(0)
        End Function

        ''' <summary>
        ''' Orders the items by the value of PropertyName; empty values come first.
        ''' </summary>
        Public Sub Sort(ByVal PropertyName As String, Optional ByVal Direction As ListSortDirection = ListSortDirection.Ascending) Implements IBusinessObjectCollection.Sort
            ' OrderBy is stable, but Reverse also reverses equal items, so descending puts empty
            ' values last and flips ties.
            Dim Sorted As List(Of BusinessObject) = _Items.OrderBy(Function(i) i.GetPropertyValue(PropertyName), New ValueComparer).ToList()
            If Direction = ListSortDirection.Descending Then Sorted.Reverse()
            _Items.Clear()
            _Items.AddRange(Sorted)
        End Sub

        ''' <summary>
        ''' The first object whose PropertyName equals Value (strings compared without case), or Nothing.
        ''' </summary>
        Public Function FindObject(ByVal PropertyName As String, ByVal Value As Object) As IBusinessObject Implements IBusinessObjectCollection.FindObject
            Dim Comparer As New ValueComparer
            ' Uses the same comparison as Sort, so " abc " finds an item whose value is "ABC".
            Return _Items.FirstOrDefault(Function(i) Comparer.Compare(i.GetPropertyValue(PropertyName), Value) = 0)
        End Function

        ''' <summary>
        ''' Orders values of one property: Nothing and DBNull first, strings without case, other
        ''' values after converting the second to the type of the first.
        ''' </summary>
        Private Class ValueComparer
            Implements IComparer(Of Object)

            Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer(Of Object).Compare
                Dim xEmpty As Boolean = x Is Nothing OrElse Convert.IsDBNull(x)
                Dim yEmpty As Boolean = y Is Nothing OrElse Convert.IsDBNull(y)
                ' Empty values compare equal to each other and below the rest: x Nothing, y 5
                ' gives 0 - 1 = -1.
                If xEmpty OrElse yEmpty Then Return If(xEmpty, 0, 1) - If(yEmpty, 0, 1)
                ' If either side is a string both are compared as trimmed text: Integer 5 against
                ' "5" gives 0, but 10 against "9" gives less, since "1" sorts before "9".
                If TypeOf x Is String OrElse TypeOf y Is String Then
                    Return String.Compare(Convert.ToString(x, Globalization.CultureInfo.InvariantCulture).Trim(), Convert.ToString(y, Globalization.CultureInfo.InvariantCulture).Trim(), StringComparison.OrdinalIgnoreCase)
                End If
                ' y is converted to x's type: x Integer 5, y Long 7 becomes 7 and compares -1. A
                ' value that cannot convert throws from ChangeType.
                If x.GetType() IsNot y.GetType() AndAlso TypeOf y Is IConvertible Then
                    y = Convert.ChangeType(y, x.GetType(), Globalization.CultureInfo.InvariantCulture)
                End If
                Return Comparer.Default.Compare(x, y)
            End Function

        End Class

#End Region

    End Class

End Namespace
