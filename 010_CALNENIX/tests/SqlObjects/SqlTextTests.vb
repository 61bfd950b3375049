' The SQL text each request kind of CALNENIX.SqlObjects produces (line breaks are Environment.NewLine).
<TestFixture()>
Public Class SqlTextTests

    ''' <summary>
    ''' Joins the expected lines with Environment.NewLine, the separator the generated SQL uses.
    ''' </summary>
    Private Shared Function Lines(ParamArray parts() As String) As String
        Return String.Join(Environment.NewLine, parts)
    End Function

    <Test()>
    Public Sub SelectWithJoinTopDistinctOrderAndParameter()
        ' A single statement that exercises Distinct, MaxRows, a column alias, SelectAllColumns, a
        ' left outer join, descending order and a StartsWith filter.
        Dim request As New SelectRequest("CUSTOMERS")
        With request
            .Distinct = True
            .MaxRows = 50
            .Tables.Add("CUSTOMER", "c")
            .Tables.Add("ORDER_MASTER", "o")
            .Tables("c").ResultColumns.Add("MASTER_CUSTOMER_ID", "MCID")
            .Tables("o").ResultColumns.SelectAllColumns = True
            Dim join As New TableJoin("j", "CUSTOMER", "c", "ORDER_MASTER", "o", JoinType.LeftOuterJoin)
            join.ColumnJoins.Add("MASTER_CUSTOMER_ID", "c", "SHIP_MASTER_CUSTOMER_ID", "o")
            .TableJoins.Add(join)
            ' False means descending, so the column is written with DESC.
            .OrderByColumns.Add("c", "MASTER_CUSTOMER_ID", False)
            ' The StartsWith operator on parameter LN becomes Like @LN in the text and appends %
            ' to the value, so 'Smi' is sent as 'Smi%'.
            .Parameters.Add("CUSTOMER", "LAST_NAME", "LN", "Smi", ParameterDirection.Input, QueryOperatorType.StartsWith)
        End With
        ' The filter names table CUSTOMER but is written with its alias [c]; SelectAllColumns on o
        ' becomes [o].*, and the aliased column ends with a comma because [o].* follows it.
        Assert.AreEqual(Lines("Select Distinct Top 50", "[c].[MASTER_CUSTOMER_ID] [MCID],", "[o].*",
                              "From" & vbTab & "[CUSTOMER] [c]", "Left Outer Join [ORDER_MASTER] [o]",
                              "On" & vbTab & "([c].[MASTER_CUSTOMER_ID]  =  [o].[SHIP_MASTER_CUSTOMER_ID])",
                              "Where" & vbTab & "[c].[LAST_NAME]  Like  @LN", "Order By", vbTab & "[c].[MASTER_CUSTOMER_ID] DESC"),
                        Trimmed(request.SQL))
        Assert.AreEqual("Smi%", request.Parameters(0).ParameterValue)
    End Sub

    <Test()>
    Public Sub SelectWhoseFirstTableOnlyJoins()
        ' Table c contributes no result columns, only one side of the join, so the select list
        ' holds [o].* alone.
        Dim request As New SelectRequest("ORDERS")
        request.Tables.Add("CUSTOMER", "c")
        request.Tables.Add("ORDER_MASTER", "o")
        request.Tables("o").ResultColumns.SelectAllColumns = True
        Dim join As New TableJoin("j", "CUSTOMER", "c", "ORDER_MASTER", "o", JoinType.InnerJoin)
        join.ColumnJoins.Add("MASTER_CUSTOMER_ID", "c", "SHIP_MASTER_CUSTOMER_ID", "o")
        request.TableJoins.Add(join)
        ' With no Distinct or Top, Select and the column share one line; the inner join line
        ' starts with a space, unlike the Left Outer Join line above.
        Assert.AreEqual(Lines("Select [o].*", "From" & vbTab & "[CUSTOMER] [c]", " Inner Join [ORDER_MASTER] [o]",
                              "On" & vbTab & "([c].[MASTER_CUSTOMER_ID]  =  [o].[SHIP_MASTER_CUSTOMER_ID])"),
                        Trimmed(request.SQL))
    End Sub

    <Test()>
    Public Sub SelectWhereFirstConditionOpensAGroup()
        Dim request As New SelectRequest("T")
        request.Tables.Add("T")
        request.Tables("T").ResultColumns.Add("X")
        ' The True after the conjunction opens a bracket before A; A's And is not written because
        ' A is the first condition.
        request.Parameters.Add(New ParameterItem("T", "A", "A", 1, ParameterDirection.Input, QueryOperatorType.Equals, ConjunctionType.And, True))
        ' Here the opening flag is False and the following True closes the bracket after B; B's Or
        ' begins its own line.
        request.Parameters.Add(New ParameterItem("T", "B", "B", 2, ParameterDirection.Input, QueryOperatorType.Equals, ConjunctionType.Or, False, True))
        Assert.AreEqual(Lines("Select [T].[X]", "From" & vbTab & "[T] [T]",
                              "Where" & vbTab & "([T].[A]  =  @A", " Or" & vbTab & "[T].[B]  =  @B)"), Trimmed(request.SQL))
    End Sub

    <Test()>
    Public Sub SelectWithAggregateAndGroupBy()
        Dim request As New SelectRequest("TOTALS")
        request.Tables.Add("ORDER_DETAIL")
        request.Tables("ORDER_DETAIL").ResultColumns.Add("PRODUCT_ID")
        ' The Sum is wrapped in ISNULL(..., 0), so a group with no amounts gives 0 instead of
        ' NULL; the result is aliased TOTAL.
        request.Tables("ORDER_DETAIL").AggregateExpressions.Add(New AggregateSumExpression("ORDER_DETAIL", "AMOUNT", "TOTAL"))
        ' Group By lists PRODUCT_ID, the one result column that is not aggregated.
        request.GroupByColumns.Add("ORDER_DETAIL", "ORDER_DETAIL", "PRODUCT_ID")
        Assert.AreEqual(Lines("Select [ORDER_DETAIL].[PRODUCT_ID],", "ISNULL(Sum( [ORDER_DETAIL].[AMOUNT] ), 0) [TOTAL]",
                              "From" & vbTab & "[ORDER_DETAIL] [ORDER_DETAIL]", "Group By", vbTab & "[ORDER_DETAIL].[PRODUCT_ID]"),
                        Trimmed(request.SQL))
    End Sub

    <Test()>
    Public Sub Insert()
        ' Insert text is compared without Trimmed: the column list and the values list share one
        ' line, and each value is the parameter name with @ in front.
        Dim request As IInsertRequest = New InsertRequest("BROADCAST_MESSAGE")
        request.Parameters.Add("BROADCAST_MESSAGE", "MESSAGE_SUBJECT", "pMESSAGE_SUBJECT", "subj")
        request.Parameters.Add("BROADCAST_MESSAGE", "IS_PRIVATE", "IS_PRIVATE", "N")
        Assert.AreEqual(Lines("Insert Into [BROADCAST_MESSAGE]", "([MESSAGE_SUBJECT],[IS_PRIVATE]) Values (@pMESSAGE_SUBJECT,@IS_PRIVATE)"), request.SQL)
    End Sub

    <Test()>
    Public Sub Update()
        Dim request As New UpdateRequest("CUSTOMER")
        request.Tables.Add("CUSTOMER")
        ' Set parameters appear as @New plus the column name, @NewLAST_NAME here, not under the
        ' name given to them.
        request.UpdateParameters.Add("CUSTOMER", "LAST_NAME", "LAST_NAME", "Smith")
        request.Parameters.Add("CUSTOMER", "MASTER_CUSTOMER_ID", "MCID", "000001")
        Assert.AreEqual(Lines("Update" & vbTab & "[CUSTOMER]", "Set[CUSTOMER].[LAST_NAME]=@NewLAST_NAME",
                              "From" & vbTab & "[CUSTOMER] [CUSTOMER]", "Where" & vbTab & "[CUSTOMER].[MASTER_CUSTOMER_ID]  =  @MCID"),
                        Trimmed(request.SQL))
    End Sub

    <Test()>
    Public Sub Delete()
        ' Delete names the table, then repeats it with its alias in a From clause that the Where
        ' filter uses.
        Dim request As New DeleteRequest("CUSTOMER")
        request.Tables.Add("CUSTOMER")
        request.Parameters.Add("CUSTOMER", "MASTER_CUSTOMER_ID", "MCID", "000001")
        Assert.AreEqual(Lines("Delete [CUSTOMER]", "From" & vbTab & "[CUSTOMER] [CUSTOMER]",
                              "Where" & vbTab & "[CUSTOMER].[MASTER_CUSTOMER_ID]  =  @MCID"), Trimmed(request.SQL))
    End Sub

    <Test()>
    Public Sub Exists()
        ' Exists selects Top 1 NULL, so only whether a row exists is returned; the second
        ' condition's And begins its own line.
        Dim request As New ExistsRequest("CUSTOMER")
        request.Tables.Add("CUSTOMER")
        request.Parameters.Add("CUSTOMER", "MASTER_CUSTOMER_ID", "MASTER_CUSTOMER_ID", "000001")
        request.Parameters.Add("CUSTOMER", "SUB_CUSTOMER_ID", "SUB_CUSTOMER_ID", 0)
        Assert.AreEqual(Lines("Select Top 1 NULL From" & vbTab & "[CUSTOMER] [CUSTOMER]",
                              "Where" & vbTab & "[CUSTOMER].[MASTER_CUSTOMER_ID]  =  @MASTER_CUSTOMER_ID",
                              " And" & vbTab & "[CUSTOMER].[SUB_CUSTOMER_ID]  =  @SUB_CUSTOMER_ID"), Trimmed(request.SQL))
    End Sub

    <Test()>
    Public Sub StoredProcedureCall()
        Dim request As New StoredProcedureRequest("P_GetNextID")
        request.InvocationParameters.Add(New StoredProcedureParameterItem("pstrTable", "CUSTOMER"))
        request.InvocationParameters.Add(New StoredProcedureParameterItem("NewID", "-1", ParameterDirection.InputOutput))
        ' Stored procedure calls are qualified with [dbo] and pass every value as a quoted
        ' literal, one @name = 'value' per line with commas between, even the numeric-looking -1.
        Assert.AreEqual(Lines("[dbo].[P_GetNextID]", "@pstrTable = 'CUSTOMER',", "@NewID = '-1'"), Trimmed(request.SQL))
        ' The direction stays on the item even though the text carries no OUTPUT marker.
        Assert.AreEqual(ParameterDirection.InputOutput, request.InvocationParameters(1).ParameterDirection)
    End Sub

    <Test()>
    Public Sub StoredProcedureParameterKeepsNullBytesAndDecimals()
        Dim request As New StoredProcedureRequest("P_Save")
        ' Three kinds of value (DBNull, a Decimal and a byte array), and each must read back
        ' unchanged from ParameterValue.
        For Each value As Object In New Object() {DBNull.Value, 12.5D, New Byte() {1, 2}}
            Dim item As New StoredProcedureParameterItem("P" & request.InvocationParameters.Count)
            item.ParameterValue = value
            Assert.AreEqual(value, item.ParameterValue)
            request.InvocationParameters.Add(item)
        Next
        ' DBNull is written unquoted as Null and 12.5D as '12.5'; only the first three lines are
        ' compared.
        StringAssert.StartsWith(Lines("[dbo].[P_Save]", "@P0 = Null,", "@P1 = '12.5',"), Trimmed(request.SQL))
        ' A DateTime passed to the constructor is stored as a sortable ISO 8601 string with no
        ' time zone.
        Assert.AreEqual("2005-07-30T12:31:00", New StoredProcedureParameterItem("D", New DateTime(2005, 7, 30, 12, 31, 0)).ParameterValue)
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' German culture uses a comma as the decimal separator, so this shows the Double and
        ' Single values are formatted invariantly: 1.5 and 2.5, not 1,5 and 2,5.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.AreEqual("1.5", New StoredProcedureParameterItem("F", 1.5).ParameterValue)
            Dim fraction As New StoredProcedureParameterItem("S")
            fraction.ParameterValue = 2.5F
            Assert.AreEqual("2.5", fraction.ParameterValue)
        Finally
            ' Restored in Finally so that a failed assertion does not leave de-DE on the test
            ' thread.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Test()>
    Public Sub CreateTable()
        ' Compared without Trimmed: each later column starts with a comma, NOT_NULL is written as
        ' NOT NULL, a column without attributes gets NULL, and the varchar length appears as ( 200
        ' ).
        Dim request As New CreateTableRequest("create", "NOTE")
        request.AddedColumns.Add(New ColumnDefinition("NOTE", "NOTE_ID", New DataTypeDefinition(SqlDataTypes.int), ColumnAttributes.NOT_NULL))
        request.AddedColumns.Add(New ColumnDefinition("NOTE", "TEXT", New DataTypeDefinition(SqlDataTypes.varchar, 200)))
        Assert.AreEqual(Lines("CREATE TABLE NOTE(", "NOTE_ID int NOT NULL", ", TEXT varchar ( 200 ) NULL", ")"), request.SQL)
    End Sub

    <Test()>
    Public Sub WhereParameterKeepsItsDirection()
        Dim request As New SelectRequest("T")
        request.Tables.Add("T")
        ' An InputOutput direction given to a WHERE parameter must stay on the item, just as it
        ' does for stored procedure parameters.
        request.Parameters.Add("T", "C", "P", 1, ParameterDirection.InputOutput)
        Assert.AreEqual(ParameterDirection.InputOutput, request.Parameters(0).ParameterDirection)
    End Sub

    ' Blank lines and trailing blanks of the generated text do not matter to SQL Server.
    Private Shared Function Trimmed(sql As String) As String
        Dim kept As New List(Of String)
        ' Splits on Environment.NewLine, drops empty or all-blank lines, trims the ends of the
        ' rest and rejoins them; leading blanks are kept, so the tab before DESC still has to
        ' match.
        For Each line As String In sql.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
            If line.Trim().Length > 0 Then kept.Add(line.TrimEnd())
        Next
        Return String.Join(Environment.NewLine, kept.ToArray())
    End Function

End Class
