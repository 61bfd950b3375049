' Stands in for Microsoft SQL Server (query processor): runs T-SQL batches, stored procedures and sp_executesql for
' one connection on its SQLite database. Variables, IF/WHILE, RETURN, RAISERROR, PRINT, transactions with savepoints,
' cursors and CREATE/DROP PROCEDURE are handled here; each data statement goes through TSqlTranslator to SQLite.
' Unlike SQL Server, an error other than RAISERROR ends the whole batch or procedure call.

Friend Class Variable
    Public Type As TsqlType
    Public Value As Object = DBNull.Value
End Class

Friend Class Scope
    Public ReadOnly Vars As New Dictionary(Of String, Variable)(StringComparer.OrdinalIgnoreCase)
    Public InProc As Boolean
    Public ProcName As String
    Public Returned As Boolean
    Public ReturnValue As Integer
    Public Breaking As Boolean
    Public Continuing As Boolean

    Public ReadOnly Property Halted As Boolean
        Get
            Return Returned OrElse Breaking OrElse Continuing
        End Get
    End Property
End Class

''' <summary>An argument of a procedure call; OutValue is filled for OUTPUT arguments after the call.</summary>
Friend Class ProcArg
    Public Name As String
    Public Value As Object = DBNull.Value
    Public IsOutput As Boolean
    Public IsDefault As Boolean
    Public OutValue As Object = DBNull.Value
    Public VarName As String
End Class

Friend Class CursorState
    Public Toks As List(Of Tok)
    Public Cols As List(Of ResultColumn)
    Public Rows As List(Of Object())
    Public Pos As Integer
End Class

Friend Class TSqlEngine
    Public ReadOnly Conn As SqliteConnection
    Public Sink As IResultSink
    Public TranCount As Integer
    Public NoCount As Boolean
    Public RowCountLimit As Integer
    Private ReadOnly _spid As Integer
    Private _descriptor As Long
    Private _tranName As String
    Private ReadOnly _savepoints As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _cursors As New Dictionary(Of String, CursorState)(StringComparer.OrdinalIgnoreCase)
    Private _rowCount As Long
    Private _error As Integer
    Private _fetchStatus As Integer = -1
    Private _depth As Integer

    Public Sub New(conn As SqliteConnection, spid As Integer, sink As IResultSink)
        Me.Conn = conn
        Me.Sink = sink
        _spid = spid
        _descriptor = CLng(spid) << 32
    End Sub

    ' ---- entry points ----

    ''' <summary>Runs a SQL batch; an error is reported to the sink and ends the batch.</summary>
    Public Sub RunBatch(sql As String)
        Dim sc As New Scope
        Guard(sc, Sub()
                      For Each s In TSqlParser.ParseBatch(sql)
                          Run(s, sc)
                          If sc.Returned Then Exit For
                      Next
                  End Sub)
    End Sub

    ''' <summary>Runs a stored procedure called by RPC; returns its RETURN status.</summary>
    Public Function RunRpc(name As String, args As List(Of ProcArg)) As Integer
        Dim status = 0
        Dim sc As New Scope With {.InProc = True, .ProcName = name}
        Guard(sc, Sub()
                      If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                          status = ExecuteSql(args)
                      Else
                          status = CallProc(name, args)
                      End If
                  End Sub)
        Return status
    End Function

    Private Sub Guard(sc As Scope, body As Action)
        Dim err As TSqlException
        Try
            body()
            Return
        Catch ex As TSqlException
            err = ex
        Catch ex As SqliteException
            err = MapError(ex)
        Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is FormatException OrElse
                                   TypeOf ex Is OverflowException OrElse TypeOf ex Is ArgumentException
            err = New TSqlException(8114, "Error converting data type: " & ex.Message)
        End Try
        _error = err.Number
        Sink.Message(True, err.Number, err.Class, err.State, err.Message, sc.ProcName)
        Sink.Done(sc.InProc, 0, -1, True)
    End Sub

    Public Sub Reset()
        If TranCount > 0 Then
            Try
                Exec("ROLLBACK")
            Catch ex As SqliteException
            End Try
        End If
        TranCount = 0
        _cursors.Clear()
        NoCount = False
        RowCountLimit = 0
    End Sub

    ' ---- transactions (also the TDS transaction manager requests) ----

    Private Sub Exec(sql As String)
        Using cmd = Conn.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub BeginTran(name As String)
        If TranCount = 0 Then
            Exec("BEGIN")
            _descriptor += 1
            _savepoints.Clear()
            _tranName = name
            Sink.Transaction(8, _descriptor)
        End If
        TranCount += 1
    End Sub

    Public Sub Commit()
        If TranCount = 0 Then Throw New TSqlException(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        TranCount -= 1
        If TranCount = 0 Then
            Exec("COMMIT")
            Sink.Transaction(9, _descriptor)
        End If
    End Sub

    Public Sub Rollback(name As String)
        If TranCount = 0 Then Throw New TSqlException(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        If Not String.IsNullOrEmpty(name) AndAlso _savepoints.Contains(name) Then
            Exec("ROLLBACK TO " & TSqlTranslator.QuoteName(name))
            Return
        End If
        If Not String.IsNullOrEmpty(name) AndAlso Not name.Equals(_tranName, StringComparison.OrdinalIgnoreCase) Then
            Throw New TSqlException(6401, "Cannot roll back " & name & ". No transaction or savepoint of that name was found.")
        End If
        Exec("ROLLBACK")
        TranCount = 0
        Sink.Transaction(10, _descriptor)
    End Sub

    Public Sub Save(name As String)
        If TranCount = 0 Then Throw New TSqlException(628, "Cannot issue SAVE TRANSACTION when there is no active transaction.")
        If String.IsNullOrEmpty(name) Then Throw New TSqlException(102, "Incorrect syntax near 'SAVE'.")
        Exec("SAVEPOINT " & TSqlTranslator.QuoteName(name))
        _savepoints.Add(name)
    End Sub

    ' ---- statements ----

    Private Function Translator(sc As Scope) As TSqlTranslator
        Return New TSqlTranslator(Function(n)
                                      Dim v As Variable = Nothing
                                      Return sc.Vars.TryGetValue(n, v) AndAlso v.Type IsNot Nothing AndAlso v.Type.IsString
                                  End Function)
    End Function

    Private Function NameValue(name As String, sc As Scope) As String
        If name IsNot Nothing AndAlso name.StartsWith("@") Then Return SqlValues.ToText(GetVar(name, sc).Value)
        Return name
    End Function

    Private Sub Run(s As Stmt, sc As Scope)
        If TypeOf s Is BlockStmt Then
            For Each x In DirectCast(s, BlockStmt).Body
                Run(x, sc)
                If sc.Halted Then Exit For
            Next
        ElseIf TypeOf s Is IfStmt Then
            Dim f = DirectCast(s, IfStmt)
            If EvalBool(f.Cond, sc) Then
                Run(f.ThenS, sc)
            ElseIf f.ElseS IsNot Nothing Then
                Run(f.ElseS, sc)
            End If
        ElseIf TypeOf s Is WhileStmt Then
            Dim w = DirectCast(s, WhileStmt)
            While EvalBool(w.Cond, sc)
                Run(w.Body, sc)
                sc.Continuing = False
                If sc.Breaking Then
                    sc.Breaking = False
                    Exit While
                End If
                If sc.Returned Then Exit While
            End While
        ElseIf TypeOf s Is DeclareStmt Then
            For Each d In DirectCast(s, DeclareStmt).Vars
                Dim v As New Variable With {.Type = d.Type}
                If d.Init IsNot Nothing Then v.Value = Coerce(Eval(d.Init, sc), d.Type)
                sc.Vars(d.Name) = v
            Next
        ElseIf TypeOf s Is SetVarStmt Then
            Dim sv = DirectCast(s, SetVarStmt)
            Dim v = GetVar(sv.Name, sc)
            If sv.Op = "=" Then
                v.Value = Coerce(Eval(sv.Expr, sc), v.Type)
            Else
                Dim expr As New List(Of Tok) From {New Tok(TokKind.Var, sv.Name), New Tok(TokKind.Sym, sv.Op.Substring(0, 1)), New Tok(TokKind.Sym, "(")}
                expr.AddRange(sv.Expr)
                expr.Add(New Tok(TokKind.Sym, ")"))
                v.Value = Coerce(Eval(expr, sc), v.Type)
            End If
        ElseIf TypeOf s Is SetOptionStmt Then
            SetOption(DirectCast(s, SetOptionStmt).Toks, sc)
        ElseIf TypeOf s Is SelectAssignStmt Then
            Dim sa = DirectCast(s, SelectAssignStmt)
            Dim cols As List(Of ResultColumn) = Nothing
            Dim rows = Query(Translator(sc).Statement(sa.Toks)(0), sc, cols)
            For Each r In rows
                For k = 0 To sa.Targets.Count - 1
                    Dim v = GetVar(sa.Targets(k), sc)
                    v.Value = Coerce(r(k), v.Type)
                Next
            Next
            _rowCount = rows.Count
        ElseIf TypeOf s Is SqlStmt Then
            RunSql(DirectCast(s, SqlStmt), sc)
        ElseIf TypeOf s Is SimpleStmt Then
            RunSimple(DirectCast(s, SimpleStmt), sc)
        ElseIf TypeOf s Is DeclareCursorStmt Then
            Dim c = DirectCast(s, DeclareCursorStmt)
            _cursors(c.Name) = New CursorState With {.Toks = c.Toks}
        ElseIf TypeOf s Is FetchStmt Then
            Fetch(DirectCast(s, FetchStmt), sc)
        ElseIf TypeOf s Is ExecStmt Then
            RunExec(DirectCast(s, ExecStmt), sc)
        ElseIf TypeOf s Is RaiseErrorStmt Then
            RaiseError(DirectCast(s, RaiseErrorStmt), sc)
        ElseIf TypeOf s Is CreateProcStmt Then
            Dim cp = DirectCast(s, CreateProcStmt)
            TSqlParser.ParseProc(cp.Text)
            Dim exists = LookupProc(cp.Name) IsNot Nothing
            ' ALTER PROCEDURE for a name not yet stored creates the procedure here, whereas SQL
            ' Server fails because the object does not exist.
            If exists AndAlso cp.Text.TrimStart().StartsWith("CREATE", StringComparison.OrdinalIgnoreCase) Then
                Throw New TSqlException(2714, "There is already an object named '" & cp.Name & "' in the database.")
            End If
            Using cmd = Conn.CreateCommand()
                cmd.CommandText = "INSERT OR REPLACE INTO __procs (name, body) VALUES (@n, @b)"
                cmd.Parameters.AddWithValue("@n", cp.Name)
                cmd.Parameters.AddWithValue("@b", cp.Text)
                cmd.ExecuteNonQuery()
            End Using
        ElseIf TypeOf s Is DropProcStmt Then
            For Each n In DirectCast(s, DropProcStmt).Names
                Using cmd = Conn.CreateCommand()
                    cmd.CommandText = "DELETE FROM __procs WHERE name = @n"
                    cmd.Parameters.AddWithValue("@n", n)
                    If cmd.ExecuteNonQuery() = 0 Then Throw New TSqlException(3701, "Cannot drop the procedure '" & n & "', because it does not exist or you do not have permission.")
                End Using
            Next
        End If
    End Sub

    Private Sub RunSimple(s As SimpleStmt, sc As Scope)
        Select Case s.Kind
            Case "BREAK" : sc.Breaking = True
            Case "CONTINUE" : sc.Continuing = True
            Case "RETURN"
                If s.Expr IsNot Nothing Then sc.ReturnValue = CInt(Coerce(Eval(s.Expr, sc), New TsqlType With {.Name = "INT"}))
                sc.Returned = True
            Case "PRINT" : Sink.Message(False, 0, 0, 1, SqlValues.ToText(Eval(s.Expr, sc)), sc.ProcName)
            Case "BEGINTRAN" : BeginTran(NameValue(s.Name, sc))
            Case "COMMIT" : Commit()
            Case "ROLLBACK" : Rollback(NameValue(s.Name, sc))
            Case "SAVE" : Save(NameValue(s.Name, sc))
            Case "OPEN"
                Dim c = GetCursor(s.Name)
                ' OPEN on a cursor that is already open just reruns its query here, where SQL
                ' Server raises an error. The rows are read once, so later changes to the tables
                ' are not seen, as with a STATIC cursor rather than SQL Server's default dynamic
                ' one.
                c.Rows = Query(Translator(sc).Statement(c.Toks)(0), sc, c.Cols)
                c.Pos = 0
                _rowCount = c.Rows.Count
            ' CLOSE does not check that the cursor is open, where SQL Server reports error 16917.
            Case "CLOSE" : GetCursor(s.Name).Rows = Nothing
            Case "DEALLOCATE"
                GetCursor(s.Name)
                _cursors.Remove(s.Name)
            ' USE is accepted and ignored, so the connection stays on the catalog it opened,
            ' unlike SQL Server, which switches database.
            Case "USE"
        End Select
    End Sub

    Private Function GetCursor(name As String) As CursorState
        Dim c As CursorState = Nothing
        If Not _cursors.TryGetValue(name, c) Then Throw New TSqlException(16916, "A cursor with the name '" & name & "' does not exist.")
        Return c
    End Function

    Private Sub Fetch(f As FetchStmt, sc As Scope)
        Dim c = GetCursor(f.Cursor)
        If c.Rows Is Nothing Then Throw New TSqlException(16917, "Cursor is not open.")
        Dim n = c.Rows.Count
        Dim amount = If(f.Amount Is Nothing, 0, CInt(Coerce(Eval(f.Amount, sc), New TsqlType With {.Name = "INT"})))
        Dim target As Integer
        Select Case f.Direction
            Case "NEXT" : target = c.Pos + 1
            Case "PRIOR" : target = c.Pos - 1
            Case "FIRST" : target = 1
            Case "LAST" : target = n
            Case "ABSOLUTE" : target = If(amount >= 0, amount, n + amount + 1)
            ' RELATIVE and ABSOLUTE are accepted on any cursor here, while SQL Server allows them
            ' only on scrollable cursors.
            Case Else : target = c.Pos + amount
        End Select
        Dim found = target >= 1 AndAlso target <= n
        c.Pos = If(found, target, If(target < 1, 0, n + 1))
        _fetchStatus = If(found, 0, -1)
        If f.Into.Count > 0 Then
            If found Then
                ' The number of INTO variables is not checked against the number of columns, where
                ' SQL Server raises an error when they differ.
                For k = 0 To f.Into.Count - 1
                    Dim v = GetVar(f.Into(k), sc)
                    v.Value = Coerce(c.Rows(target - 1)(k), v.Type)
                Next
            End If
        Else
            Dim rows As New List(Of Object())
            If found Then rows.Add(c.Rows(target - 1))
            Sink.ResultSet(c.Cols, rows)
            Sink.Done(sc.InProc, TdsResponse.CMD_SELECT, If(NoCount, -1, rows.Count), False)
        End If
    End Sub

    Private Sub SetOption(t As List(Of Tok), sc As Scope)
        If t.Count = 0 Then Return
        Select Case t(0).Up
            Case "NOCOUNT" : NoCount = t(1).IsWord("ON")
            ' Only NOCOUNT and ROWCOUNT have an effect; every other SET option is ignored here.
            Case "ROWCOUNT" : RowCountLimit = CInt(Coerce(Eval(t.GetRange(1, t.Count - 1), sc), New TsqlType With {.Name = "INT"}))
        End Select
    End Sub

    Private Sub RaiseError(r As RaiseErrorStmt, sc As Scope)
        Dim first = Eval(r.Args(0), sc)
        Dim msg = SqlValues.ToText(first)
        Dim number = 50000
        If TypeOf first Is Long Then
            number = CInt(first)
            ' A numeric message id is not looked up in sys.messages as SQL Server does; the text
            ' is just "Error N.".
            msg = "Error " & number & "."
        End If
        Dim severity = CByte(Math.Max(0, Math.Min(25, CInt(Coerce(Eval(r.Args(1), sc), New TsqlType With {.Name = "INT"})))))
        Dim state = If(r.Args.Count > 2, CByte(Math.Max(0, Math.Min(255, CInt(Coerce(Eval(r.Args(2), sc), New TsqlType With {.Name = "INT"}))))), CByte(1))
        Dim k = 3
        ' Each format specification is replaced by the argument's plain text, so width, precision
        ' and the x and o conversions are ignored, unlike SQL Server's RAISERROR.
        msg = RegularExpressions.Regex.Replace(msg, "%[-+ 0#]*\d*(\.\d+)?(I64|h|l)?[disuxXo]",
            Function(m)
                If k >= r.Args.Count Then Return "(null)"
                k += 1
                Return SqlValues.ToText(Eval(r.Args(k - 1), sc))
            End Function)
        If severity > 10 Then _error = number
        Sink.Message(severity > 10, number, severity, state, msg, sc.ProcName)
    End Sub

    ' ---- data statements ----

    Private Sub RunSql(s As SqlStmt, sc As Scope)
        For Each st In Translator(sc).Statement(s.Toks)
            Dim cols As List(Of ResultColumn) = Nothing
            Dim affected As Long
            Dim rows = Query(st, sc, cols, affected)
            If cols IsNot Nothing AndAlso cols.Count > 0 Then
                ' ROWCOUNT only cuts result sets, and only after the whole query has run. SQL
                ' Server's SET ROWCOUNT also limits the rows that INSERT, UPDATE and DELETE touch.
                If RowCountLimit > 0 AndAlso rows.Count > RowCountLimit Then rows = rows.GetRange(0, RowCountLimit)
                Sink.ResultSet(cols, rows)
                _rowCount = rows.Count
                Sink.Done(sc.InProc, TdsResponse.CMD_SELECT, If(NoCount, -1, rows.Count), False)
            Else
                Dim cmd As UShort = 0
                Select Case s.Verb
                    Case "INSERT" : cmd = TdsResponse.CMD_INSERT
                    Case "UPDATE" : cmd = TdsResponse.CMD_UPDATE
                    Case "DELETE", "TRUNCATE" : cmd = TdsResponse.CMD_DELETE
                End Select
                _rowCount = If(cmd <> 0, Math.Max(0, affected), 0)
                Sink.Done(sc.InProc, cmd, If(cmd = 0 OrElse NoCount, -1, _rowCount), False)
            End If
        Next
        _error = 0
    End Sub

    Private Function Command(st As SqliteText, sc As Scope, Optional prefix As String = "", Optional suffix As String = "") As SqliteCommand
        Dim cmd = Conn.CreateCommand()
        cmd.CommandText = prefix & st.Sql & suffix
        If TdsSession.Verbose Then Console.WriteLine("[" & _spid & "]   sqlite: " & cmd.CommandText)
        For Each name In st.Vars
            Dim value As Object
            If name.StartsWith("__") Then
                Select Case name
                    ' @@ROWCOUNT changes only after a query, cursor open or data statement here,
                    ' so a SET @var = ... or PRINT leaves it as it was, where SQL Server sets it
                    ' to 1 or 0. @@ERROR is cleared only after a data statement, not after each
                    ' successful statement as in SQL Server.
                    Case "__rowcount" : value = _rowCount
                    Case "__trancount" : value = CLng(TranCount)
                    Case "__error" : value = CLng(_error)
                    Case "__fetch_status" : value = CLng(_fetchStatus)
                    Case "__spid" : value = CLng(_spid)
                    ' @@SERVERNAME and @@VERSION are fixed texts here, not the server's own name
                    ' and build.
                    Case "__servername" : value = "CALNENIX-SQL"
                    Case "__version" : value = "Microsoft SQL Server stand-in (CALNENIX, SQLite " & Conn.ServerVersion & ")"
                    Case Else : Throw New TSqlException(137, "Must declare the scalar variable ""@@" & name.Substring(2) & """.")
                End Select
            Else
                Dim v As Variable = Nothing
                If Not sc.Vars.TryGetValue("@" & name, v) Then Throw New TSqlException(137, "Must declare the scalar variable ""@" & name & """.")
                value = v.Value
            End If
            cmd.Parameters.AddWithValue("@" & name, SqlValues.ToSqlite(value))
        Next
        Return cmd
    End Function

    Private Function Query(st As SqliteText, sc As Scope, ByRef cols As List(Of ResultColumn), Optional ByRef affected As Long = 0) As List(Of Object())
        Dim rows As New List(Of Object())
        Using cmd = Command(st, sc)
            Using reader = cmd.ExecuteReader()
                cols = New List(Of ResultColumn)
                For i = 0 To reader.FieldCount - 1
                    Dim decl As TsqlType = Nothing
                    Try
                        decl = TsqlType.Parse(reader.GetDataTypeName(i))
                    Catch ex As Exception
                    End Try
                    Dim name = reader.GetName(i)
                    If decl Is Nothing AndAlso (name.IndexOfAny("( '+-*/@|,".ToCharArray()) >= 0 OrElse (name.Length > 0 AndAlso Char.IsDigit(name(0)))) Then name = ""
                    cols.Add(New ResultColumn With {.Name = name, .Declared = decl})
                Next
                While reader.Read()
                    Dim r(reader.FieldCount - 1) As Object
                    For i = 0 To r.Length - 1
                        Try
                            r(i) = reader.GetValue(i)
                        Catch ex As Exception
                            Try
                                r(i) = reader.GetString(i)
                            Catch ex2 As Exception
                                r(i) = DBNull.Value
                            End Try
                        End Try
                    Next
                    rows.Add(r)
                End While
                reader.Close()
                affected = reader.RecordsAffected
            End Using
        End Using
        Return rows
    End Function

    Private Function GetVar(name As String, sc As Scope) As Variable
        Dim v As Variable = Nothing
        If Not sc.Vars.TryGetValue(name, v) Then Throw New TSqlException(137, "Must declare the scalar variable """ & name & """.")
        Return v
    End Function

    Private Function Eval(expr As List(Of Tok), sc As Scope) As Object
        If expr.Count = 1 AndAlso expr(0).Kind = TokKind.Var AndAlso Not expr(0).Text.StartsWith("@@") Then Return GetVar(expr(0).Text, sc).Value
        Dim st = Translator(sc).Expression(expr)
        Using cmd = Command(st, sc, "SELECT ")
            Dim v = cmd.ExecuteScalar()
            Return If(v Is Nothing, DBNull.Value, v)
        End Using
    End Function

    Private Function EvalBool(expr As List(Of Tok), sc As Scope) As Boolean
        Dim st = Translator(sc).Expression(expr)
        Using cmd = Command(st, sc, "SELECT CASE WHEN (", ") THEN 1 ELSE 0 END")
            Return Convert.ToInt64(cmd.ExecuteScalar()) = 1
        End Using
    End Function

    ' ---- procedures ----

    Private Function LookupProc(name As String) As String
        Using cmd = Conn.CreateCommand()
            cmd.CommandText = "SELECT body FROM __procs WHERE name = @n"
            cmd.Parameters.AddWithValue("@n", name)
            Return TryCast(cmd.ExecuteScalar(), String)
        End Using
    End Function

    Private Sub RunExec(e As ExecStmt, sc As Scope)
        If e.Dynamic IsNot Nothing Then
            Dim inner As New Scope With {.InProc = True, .ProcName = sc.ProcName}
            Nested(Sub()
                       For Each s In TSqlParser.ParseBatch(SqlValues.ToText(Eval(e.Dynamic, sc)))
                           Run(s, inner)
                           If inner.Returned Then Exit For
                       Next
                   End Sub)
            Return
        End If
        Dim args As New List(Of ProcArg)
        For Each a In e.Args
            Dim pa As New ProcArg With {.Name = a.Name, .IsOutput = a.IsOutput}
            If a.Expr.Count = 1 AndAlso a.Expr(0).IsWord("DEFAULT") Then
                pa.IsDefault = True
            Else
                If a.Expr.Count = 1 AndAlso a.Expr(0).Kind = TokKind.Var Then pa.VarName = a.Expr(0).Text
                pa.Value = Eval(a.Expr, sc)
            End If
            args.Add(pa)
        Next
        Dim status As Integer
        If e.ProcName.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            status = ExecuteSql(args)
        Else
            status = CallProc(e.ProcName, args)
        End If
        For Each a In args
            If a.IsOutput AndAlso a.VarName IsNot Nothing Then
                Dim v = GetVar(a.VarName, sc)
                v.Value = Coerce(a.OutValue, v.Type)
            End If
        Next
        If e.ReturnVar IsNot Nothing Then GetVar(e.ReturnVar, sc).Value = CLng(status)
    End Sub

    Private Sub Nested(body As Action)
        _depth += 1
        Try
            If _depth > 32 Then Throw New TSqlException(217, "Maximum stored procedure, function, trigger, or view nesting level exceeded (limit 32).")
            body()
        Finally
            _depth -= 1
        End Try
    End Sub

    ''' <summary>Binds call arguments to declared parameters (by name or position), runs the body, collects outputs.</summary>
    Private Function Invoke(procName As String, params As List(Of VarDecl), body As List(Of Stmt), args As List(Of ProcArg)) As Integer
        Dim sc As New Scope With {.InProc = True, .ProcName = procName}
        Dim given(params.Count - 1) As ProcArg
        Dim position = 0
        For Each a In args
            Dim index As Integer
            If String.IsNullOrEmpty(a.Name) Then
                If position >= params.Count Then Throw New TSqlException(8144, "Procedure or function " & procName & " has too many arguments specified.")
                index = position
                position += 1
            Else
                Dim aname = If(a.Name.StartsWith("@"), a.Name, "@" & a.Name)
                index = params.FindIndex(Function(p) p.Name.Equals(aname, StringComparison.OrdinalIgnoreCase))
                If index < 0 Then Throw New TSqlException(8145, aname & " is not a parameter for procedure " & procName & ".")
            End If
            If a.IsOutput AndAlso Not params(index).IsOutput Then
                Throw New TSqlException(8162, "The formal parameter """ & params(index).Name & """ was not declared as an OUTPUT parameter, but the actual parameter passed in requested output.")
            End If
            ' A positional argument after a named one, or a name given twice, is accepted here
            ' (the later one wins), whereas SQL Server rejects both.
            given(index) = a
        Next
        For i = 0 To params.Count - 1
            Dim p = params(i)
            Dim v As New Variable With {.Type = p.Type}
            ' An argument given as DEFAULT for a parameter that has no default leaves the
            ' parameter NULL here, whereas SQL Server reports error 201.
            If given(i) IsNot Nothing AndAlso Not given(i).IsDefault Then
                v.Value = Coerce(given(i).Value, p.Type)
            ElseIf p.Init IsNot Nothing Then
                v.Value = Coerce(Eval(p.Init, sc), p.Type)
            ElseIf given(i) Is Nothing Then
                Throw New TSqlException(201, "Procedure or function '" & procName & "' expects parameter '" & p.Name & "', which was not supplied.")
            End If
            sc.Vars(p.Name) = v
        Next
        Dim saved = {If(NoCount, 1, 0), RowCountLimit}
        Try
            Nested(Sub()
                       For Each s In body
                           Run(s, sc)
                           If sc.Returned Then Exit For
                       Next
                   End Sub)
        Finally
            NoCount = saved(0) = 1
            RowCountLimit = saved(1)
        End Try
        For i = 0 To params.Count - 1
            If given(i) IsNot Nothing AndAlso given(i).IsOutput Then given(i).OutValue = sc.Vars(params(i).Name).Value
        Next
        Return sc.ReturnValue
    End Function

    Private Function CallProc(name As String, args As List(Of ProcArg)) As Integer
        Dim text = LookupProc(name)
        If text Is Nothing Then Throw New TSqlException(2812, "Could not find stored procedure '" & name & "'.")
        Dim def = TSqlParser.ParseProc(text)
        Return Invoke(def.Name, def.Params, def.Body, args)
    End Function

    ''' <summary>sp_executesql @stmt, @params, @p1 = ..., @p2 = ...</summary>
    Private Function ExecuteSql(args As List(Of ProcArg)) As Integer
        If args.Count = 0 Then Throw New TSqlException(201, "Procedure or function 'sp_executesql' expects parameter '@statement', which was not supplied.")
        Dim text = SqlValues.ToText(args(0).Value)
        Dim decl = If(args.Count > 1, SqlValues.ToText(args(1).Value), Nothing)
        Dim params As New List(Of VarDecl)
        If Not String.IsNullOrWhiteSpace(decl) Then params = TSqlParser.ParseProc("CREATE PROCEDURE sp_executesql " & decl & " AS RETURN").Params
        Return Invoke("sp_executesql", params, TSqlParser.ParseBatch(If(text, "")), args.Skip(2).ToList())
    End Function

    ' ---- errors ----

    Public Shared Function MapError(ex As SqliteException) As TSqlException
        Dim m = ex.Message
        Dim detail = m.Substring(m.LastIndexOf(vbLf) + 1).Trim()
        Dim after = Function(marker As String)
                        Dim p = detail.IndexOf(marker, StringComparison.OrdinalIgnoreCase)
                        Return If(p >= 0, detail.Substring(p + marker.Length).Trim(), "")
                    End Function
        If detail.Contains("no such table") Then Return New TSqlException(208, "Invalid object name '" & after("no such table:") & "'.")
        If detail.Contains("no such column") Then Return New TSqlException(207, "Invalid column name '" & after("no such column:") & "'.")
        If detail.Contains("UNIQUE constraint failed") Then
            ' The message names only the table, while SQL Server's also names the constraint and
            ' the duplicate key value.
            Return New TSqlException(2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key in object 'dbo." & after("failed:").Split("."c)(0) & "'.", 14)
        End If
        If detail.Contains("NOT NULL constraint failed") Then
            Dim tc = after("failed:").Split("."c)
            Return New TSqlException(515, "Cannot insert the value NULL into column '" & tc(tc.Length - 1) & "', table '" & tc(0) & "'; column does not allow nulls. INSERT fails.")
        End If
        If detail.Contains("FOREIGN KEY constraint failed") OrElse detail.Contains("CHECK constraint failed") Then
            Return New TSqlException(547, "The statement conflicted with a constraint (" & detail & ").")
        End If
        If detail.Contains("syntax error") OrElse detail.Contains("incomplete input") Then
            Return New TSqlException(102, "Incorrect syntax near '" & If(detail.Contains("near """), detail.Split(""""c)(1), "the end of the batch") & "'.", 15)
        End If
        If detail.Contains("already exists") Then Return New TSqlException(2714, "There is already an object named '" & detail.Split(" "c)(1) & "' in the database.")
        If detail.Contains("no such function") Then Return New TSqlException(195, "'" & after("no such function:") & "' is not a recognized built-in function name.", 15)
        If detail.Contains("locked") OrElse detail.Contains("busy") Then Return New TSqlException(1222, "Lock request time out period exceeded.")
        Return New TSqlException(8180, detail)
    End Function

End Class
