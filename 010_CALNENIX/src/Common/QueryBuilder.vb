' Assembles a SQL statement from fragments that callers add piecemeal; select columns, tables,
' where and having conditions, group by and order by entries each go into their own string
' collection in insertion order. Nothing is rendered until SQL or Predicate is read, when each
' non-empty collection is joined with its delimiter behind its clause keyword. The SchemaOnly
' flag, read by both renderers, swaps all where conditions for 1=2 so the statement yields columns
' but no rows. Values given with a DataColumn are quoted according to the column's data type.
Imports System.Collections.Specialized
Imports System.Text

Namespace Common
<Serializable> Public Class QueryBuilder

    Private _selectList As New StringCollection
    Private _fromList As New StringCollection
    Private _whereList As New StringCollection
    Private _orderList As New StringCollection
    Private _groupList As New StringCollection
    Private _havingList As New StringCollection
    Private _SchemaOnly As Boolean = False
    Public ReadOnly Property SQL() As String
        Get
            Return BuildSQL()
        End Get
    End Property

    ''' <summary>
    ''' Reading this overload also sets SchemaOnly, so the flag stays in force for later reads of
    ''' SQL and Predicate until it is changed.
    ''' </summary>
    Public ReadOnly Property SQL(ByVal bSchemaOnly As Boolean) As String
        Get
            SchemaOnly = bSchemaOnly
            Return BuildSQL()
        End Get
    End Property

    Public Property SchemaOnly() As Boolean
        Get
            Return _SchemaOnly
        End Get
        Set(ByVal value As Boolean)
            _SchemaOnly = value
        End Set
    End Property

    Public Sub AddColumn(ByVal strName As String)
        _selectList.Add(strName)
    End Sub

    Public Sub AddColumn(ByVal strName As String, ByVal strExpression As String)
        ' Puts the expression before the alias: AddColumn("Total", "Qty*Price") adds "Qty*Price as
        ' Total".
        _selectList.Add(strExpression & " as " & strName)
    End Sub

    Public Sub AddTable(ByVal strName As String)
        _fromList.Add(strName)
    End Sub

    Public Sub AddTable(ByVal strName As String, ByVal strAlias As String)
        _fromList.Add(strName & " " & strAlias)
    End Sub

    Public Sub AddCondition(ByVal strExpression As String)
        _whereList.Add(strExpression)
    End Sub

    Public Sub AddCondition(ByVal strName As String, ByVal strValue As String)
        ' The value is appended as given, without quoting.
        _whereList.Add(strName & "=" & strValue)
    End Sub

    ''' <summary>
    ''' Comparison operators go through the DataColumn/Object overload so the value is quoted by
    ''' column type; the like forms double embedded single quotes and put % on the matching side.
    ''' Between and IsIn fall back to equality on strValue when strValue2 is empty; IsIn otherwise
    ''' ignores strValue and inserts strValue2 verbatim as the list. An operator not listed adds
    ''' nothing.
    ''' </summary>
    Public Sub AddCondition(ByVal oColumn As DataColumn, ByVal strValue As String, ByVal nOperatorType As CALNENIX.Enumerations.QueryOperatorEnum, Optional ByVal strValue2 As String = "")

        Select Case nOperatorType
            Case Enumerations.QueryOperatorEnum.Equals
                AddCondition(oColumn, CObj(strValue), "=")
            Case Enumerations.QueryOperatorEnum.GreaterThan
                AddCondition(oColumn, CObj(strValue), ">")
            Case Enumerations.QueryOperatorEnum.GreaterThanOrEqual
                AddCondition(oColumn, CObj(strValue), ">=")
            Case Enumerations.QueryOperatorEnum.LessThan
                AddCondition(oColumn, CObj(strValue), "<")
            Case Enumerations.QueryOperatorEnum.LessThanOrEqual
                AddCondition(oColumn, CObj(strValue), "<=")
            Case Enumerations.QueryOperatorEnum.NotEqualTo
                AddCondition(oColumn, CObj(strValue), "<>")
            Case Enumerations.QueryOperatorEnum.StartsWith
                AddCondition(oColumn.ColumnName & " like " & "'" & Replace(strValue, "'", "''") & "%'")
            Case Enumerations.QueryOperatorEnum.EndsWith
                AddCondition(oColumn.ColumnName & " like " & "'%" & Replace(strValue, "'", "''") & "'")
            Case Enumerations.QueryOperatorEnum.Contains
                AddCondition(oColumn.ColumnName & " like " & "'%" & Replace(strValue, "'", "''") & "%'")
            Case Enumerations.QueryOperatorEnum.IsNull
                AddCondition(oColumn.ColumnName & " is " & "null")
            Case Enumerations.QueryOperatorEnum.NotNull
                AddCondition("not (" & oColumn.ColumnName & " is null)")
            Case Enumerations.QueryOperatorEnum.Between
                If strValue2 = "" Then
                    AddCondition(oColumn, CObj(strValue), "=")
                Else
                    ' An Int32 column with 1 and 9 gives "Col between 1 and 9"; a String column
                    ' with a and m gives "Col between 'a' and 'm'".
                    AddCondition(oColumn.ColumnName & " between " & Quote(strValue, oColumn.DataType.Name) & " and " & Quote(strValue2, oColumn.DataType.Name))
                End If
            Case Enumerations.QueryOperatorEnum.IsIn
                If strValue2 = "" Then
                    AddCondition(oColumn, CObj(strValue), "=")
                Else
                    AddCondition(oColumn.ColumnName & " in (" & strValue2 & ")")
                End If

        End Select

    End Sub
    ''' <summary>
    ''' A Nothing or DBNull value adds no condition, so optional filters can be passed
    ''' unconditionally. No spaces surround the operator: an Int32 column Age with 5 and "&gt;"
    ''' yields "Age&gt;5".
    ''' </summary>
    Public Sub AddCondition(ByVal oColumn As DataColumn, Optional ByVal oValue As Object = Nothing, Optional ByVal strOperator As String = "=")

        If Not oValue Is Nothing And Not oValue Is DBNull.Value Then
            _whereList.Add(oColumn.ColumnName & strOperator & Quote(CType(oValue, String), oColumn.DataType.Name))
        End If

    End Sub

    Public Sub AddGroupBy(ByVal strName As String)
        _groupList.Add(strName)
    End Sub

    Public Sub AddHaving(ByVal strExpression As String)
        _havingList.Add(strExpression)
    End Sub

    Public Sub AddHaving(ByVal strName As String, ByVal strValue As String)
        _havingList.Add(strName & "=" & strValue)

    End Sub

    ''' <summary>
    ''' Same rules as the DataColumn AddCondition, but into the having list.
    ''' </summary>
    Public Sub AddHaving(ByVal oColumn As DataColumn, Optional ByVal oValue As Object = Nothing, Optional ByVal strOperator As String = "=")

        If Not oValue Is Nothing And Not oValue Is DBNull.Value Then
            _havingList.Add(oColumn.ColumnName & strOperator & Quote(CType(oValue, String), oColumn.DataType.Name))
        End If

    End Sub

    Public Sub AddOrderBy(ByVal strName As String)
        _orderList.Add(strName & " ASC ")
    End Sub

    Public Sub AddOrderBy(ByVal strName As String, ByVal nDirection As CALNENIX.Enumerations.SortDirection)

        If nDirection = Enumerations.SortDirection.Descending Then
            _orderList.Add(strName & " DESC ")
        Else
            _orderList.Add(strName & " ASC ")
        End If

    End Sub

    Public Sub ClearSelectList()
        _selectList.Clear()
    End Sub

    Public Shared Function Quote(ByVal strValue As String) As String
        Return "'" & Replace(strValue, "'", "''") & "'"
    End Function


    ''' <summary>
    ''' Matches the .NET type name case-insensitively: String, DateTime, Date, Time and Char values
    ''' are wrapped in single quotes with embedded quotes doubled (O'Brien becomes 'O''Brien'); any
    ''' other type, such as Int32, is returned unchanged.
    ''' </summary>
    Public Function Quote(ByVal strValue As String, ByVal strTypeName As String) As String

        Select Case strTypeName.ToUpper()
            Case "STRING", "DATETIME", "DATE", "TIME", "CHAR"
                Return "'" & Replace(strValue, "'", "''") & "'"
            Case Else
                Return strValue
        End Select

    End Function

    Public Shared Function DoubleQuote(ByVal strValue As String) As String
        Return """" & Replace(strValue, """", """""") & """"
    End Function

    ''' <summary>
    ''' Renders the statement tail without the select, from or where keywords, for callers that
    ''' supply their own; schema-only mode gives " 1=2" as the condition.
    ''' </summary>
    Public Function Predicate() As String
        Dim sb As StringBuilder = New StringBuilder

        If Me._SchemaOnly = True Then
            sb.Append(" 1=2")
        Else
            If _whereList.Count > 0 Then sb.Append(JoinList(_whereList, " and ") & vbCrLf)
        End If

        If _groupList.Count > 0 Then

            sb.Append(" group by " & JoinList(_groupList, ",") & vbCrLf)

            If _havingList.Count > 0 Then

                sb.Append("  having " & JoinList(_havingList, " and ") & vbCrLf)

            End If

        End If

        If _orderList.Count > 0 Then
            sb.Append(" order by " & JoinList(_orderList, ",") & vbCrLf)
        End If

        Return sb.ToString()

    End Function

    Private Function BuildSQL() As String

        Dim sb As StringBuilder = New StringBuilder

        ' With no columns added, every column is selected.
        If _selectList.Count = 0 Then
            sb.Append("Select * ")
        Else
            sb.Append(" select " & JoinList(_selectList, ",") & vbCrLf)
        End If

        If _fromList.Count > 0 Then
            sb.Append("   from " & JoinList(_fromList, ",") & vbCrLf)
        End If

        ' 1=2 replaces rather than joins the stored conditions.
        If Me._SchemaOnly = True Then
            sb.Append("  where 1=2")
        Else
            If _whereList.Count > 0 Then sb.Append("  where " & JoinList(_whereList, " and ") & vbCrLf)
        End If

        ' Having is nested under group by, so having conditions added without any group by entry
        ' never reach the output.
        If _groupList.Count > 0 Then

            sb.Append(" group by " & JoinList(_groupList, ",") & vbCrLf)

            If _havingList.Count > 0 Then

                sb.Append("  having " & JoinList(_havingList, " and ") & vbCrLf)

            End If

        End If

        If _orderList.Count > 0 Then
            sb.Append(" order by " & JoinList(_orderList, ",") & vbCrLf)
        End If

        Return sb.ToString()

    End Function

    ''' <summary>
    ''' Copies the collection into an array for Join; each caller checks Count first, so the list is
    ''' non-empty here.
    ''' </summary>
    Private Function JoinList(ByVal strList As StringCollection, ByVal strDelimiter As String) As String

        Dim strArray(0 To strList.Count - 1) As String

        strList.CopyTo(strArray, 0)

        Return Join(strArray, strDelimiter)

    End Function

End Class
End Namespace
