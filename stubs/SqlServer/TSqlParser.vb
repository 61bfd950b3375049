' Stands in for Microsoft SQL Server (T-SQL batches and procedure bodies): splits a token list into statements.
' Control flow (DECLARE, SET, IF/ELSE, WHILE, BEGIN/END, RETURN, EXEC, RAISERROR, transactions, cursors) becomes
' statement objects for TSqlEngine; every other statement is kept as tokens for TSqlTranslator.

Friend Class TsqlType
    Public Name As String = "SQL_VARIANT"
    Public Length As Integer = -1     ' -1: not given; Integer.MaxValue: (MAX)
    Public Scale As Integer = 0

    Public Shared Function Parse(text As String) As TsqlType
        If String.IsNullOrEmpty(text) Then Return Nothing
        Dim p As New TSqlParser(TSqlLexer.Tokenize(text))
        Return p.ReadType()
    End Function

    Public ReadOnly Property IsInteger As Boolean
        Get
            Return Name = "INT" OrElse Name = "INTEGER" OrElse Name = "BIGINT" OrElse Name = "SMALLINT" OrElse Name = "TINYINT" OrElse Name = "BIT"
        End Get
    End Property

    Public ReadOnly Property IsNumeric As Boolean
        Get
            Return Name = "DECIMAL" OrElse Name = "NUMERIC" OrElse Name = "MONEY" OrElse Name = "SMALLMONEY" OrElse
                   Name = "FLOAT" OrElse Name = "REAL" OrElse Name = "DOUBLE"
        End Get
    End Property

    Public ReadOnly Property IsString As Boolean
        Get
            Return Name.EndsWith("CHAR") OrElse Name.EndsWith("TEXT") OrElse Name = "SYSNAME" OrElse Name = "XML" OrElse Name = "UNIQUEIDENTIFIER"
        End Get
    End Property

    Public ReadOnly Property IsDate As Boolean
        Get
            Return Name.StartsWith("DATE") OrElse Name = "SMALLDATETIME"
        End Get
    End Property

    Public ReadOnly Property IsBinary As Boolean
        Get
            Return Name.EndsWith("BINARY") OrElse Name = "IMAGE" OrElse Name = "TIMESTAMP" OrElse Name = "ROWVERSION"
        End Get
    End Property
End Class

Friend MustInherit Class Stmt
End Class

Friend Class SqlStmt : Inherits Stmt
    Public Verb As String
    Public Toks As List(Of Tok)
End Class

Friend Class SelectAssignStmt : Inherits Stmt
    Public Targets As New List(Of String)
    Public Toks As List(Of Tok)       ' the SELECT with the "@x =" parts taken out
End Class

Friend Class VarDecl
    Public Name As String
    Public Type As TsqlType
    Public Init As List(Of Tok)
    Public IsOutput As Boolean
End Class

Friend Class DeclareStmt : Inherits Stmt
    Public Vars As New List(Of VarDecl)
End Class

Friend Class DeclareCursorStmt : Inherits Stmt
    Public Name As String
    Public Toks As List(Of Tok)
End Class

Friend Class SetVarStmt : Inherits Stmt
    Public Name As String
    Public Op As String
    Public Expr As List(Of Tok)
End Class

Friend Class SetOptionStmt : Inherits Stmt
    Public Toks As List(Of Tok)
End Class

Friend Class IfStmt : Inherits Stmt
    Public Cond As List(Of Tok)
    Public ThenS As Stmt
    Public ElseS As Stmt
End Class

Friend Class WhileStmt : Inherits Stmt
    Public Cond As List(Of Tok)
    Public Body As Stmt
End Class

Friend Class BlockStmt : Inherits Stmt
    Public Body As New List(Of Stmt)
End Class

''' <summary>BREAK, CONTINUE, RETURN, PRINT, BEGIN/COMMIT/ROLLBACK/SAVE TRAN, OPEN/CLOSE/DEALLOCATE cursor, USE.</summary>
Friend Class SimpleStmt : Inherits Stmt
    Public Kind As String
    Public Name As String
    Public Expr As List(Of Tok)
End Class

Friend Class FetchStmt : Inherits Stmt
    Public Direction As String = "NEXT"
    Public Amount As List(Of Tok)
    Public Cursor As String
    Public Into As New List(Of String)
End Class

Friend Class ExecArg
    Public Name As String
    Public Expr As List(Of Tok)
    Public IsOutput As Boolean
End Class

Friend Class ExecStmt : Inherits Stmt
    Public ProcName As String
    Public Dynamic As List(Of Tok)    ' EXEC ('text' + @x)
    Public ReturnVar As String
    Public Args As New List(Of ExecArg)
End Class

Friend Class RaiseErrorStmt : Inherits Stmt
    Public Args As New List(Of List(Of Tok))
End Class

Friend Class CreateProcStmt : Inherits Stmt
    Public Name As String
    Public Text As String
End Class

Friend Class DropProcStmt : Inherits Stmt
    Public Names As New List(Of String)
End Class

''' <summary>A stored procedure as parsed from its CREATE PROCEDURE text.</summary>
Friend Class ProcDef
    Public Name As String
    Public Params As New List(Of VarDecl)
    Public Body As List(Of Stmt)
End Class

Friend Class TSqlParser
    Private ReadOnly _t As List(Of Tok)
    Private _i As Integer
    Private ReadOnly _source As String

    Private Shared ReadOnly StatementWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "IF", "ELSE", "BEGIN", "END", "RETURN", "EXEC", "EXECUTE",
        "CREATE", "ALTER", "DROP", "RAISERROR", "WHILE", "PRINT", "OPEN", "FETCH", "CLOSE", "DEALLOCATE", "COMMIT",
        "ROLLBACK", "SAVE", "TRUNCATE", "USE", "BREAK", "CONTINUE", "GOTO", "MERGE"}

    Public Sub New(toks As List(Of Tok), Optional source As String = Nothing)
        _t = toks
        _source = source
    End Sub

    Public Shared Function ParseBatch(sql As String) As List(Of Stmt)
        Dim p As New TSqlParser(TSqlLexer.Tokenize(sql), sql)
        Dim list As New List(Of Stmt)
        While p.SkipSemis()
            list.Add(p.ParseStatement())
        End While
        Return list
    End Function

    ''' <summary>Parses CREATE/ALTER PROCEDURE text into its name, parameters and body.</summary>
    Public Shared Function ParseProc(text As String) As ProcDef
        Dim p As New TSqlParser(TSqlLexer.Tokenize(text), text)
        Dim def As New ProcDef
        p.Expect("CREATE", "ALTER")
        p.Expect("PROC", "PROCEDURE")
        def.Name = p.ReadObjectName()
        Dim paren = p.Peek().IsSym("(")
        If paren Then p.Advance()
        While p.Peek() IsNot Nothing AndAlso p.Peek().Kind = TokKind.Var
            Dim d As New VarDecl With {.Name = p.Advance().Text}
            If p.Peek().IsWord("AS") Then p.Advance()
            d.Type = p.ReadType()
            If p.Peek().IsSym("=") Then
                p.Advance()
                d.Init = p.ReadUntil(True, False, "OUTPUT", "OUT", "READONLY", "AS", "WITH")
            End If
            While p.Peek() IsNot Nothing AndAlso p.Peek().IsWord("OUTPUT", "OUT", "READONLY")
                If Not p.Peek().IsWord("READONLY") Then d.IsOutput = True
                p.Advance()
            End While
            def.Params.Add(d)
            If p.Peek() IsNot Nothing AndAlso p.Peek().IsSym(",") Then p.Advance()
        End While
        If paren Then p.ExpectSym(")")
        ' Options after WITH, such as RECOMPILE or EXECUTE AS, are read past and dropped in this
        ' stub, while SQL Server applies them to the procedure.
        If p.Peek() IsNot Nothing AndAlso p.Peek().IsWord("WITH") Then
            While Not p.Peek().IsWord("AS") : p.Advance() : End While
        End If
        p.Expect("AS")
        def.Body = New List(Of Stmt)
        While p.SkipSemis()
            def.Body.Add(p.ParseStatement())
        End While
        Return def
    End Function

    ' ---- token access ----

    Public Function Peek(Optional ahead As Integer = 0) As Tok
        If _i + ahead < _t.Count Then Return _t(_i + ahead)
        Return Nothing
    End Function

    Public Function Advance() As Tok
        If _i >= _t.Count Then Throw New TSqlException(102, "Incorrect syntax near the end of the batch.")
        _i += 1
        Return _t(_i - 1)
    End Function

    Private Function SkipSemis() As Boolean
        While _i < _t.Count AndAlso _t(_i).IsSym(";")
            _i += 1
        End While
        Return _i < _t.Count
    End Function

    Private Function PeekIs(ParamArray words() As String) As Boolean
        Return Peek() IsNot Nothing AndAlso Peek().IsWord(words)
    End Function

    Private Sub Expect(ParamArray words() As String)
        Dim t = Peek()
        If t Is Nothing OrElse Not t.IsWord(words) Then Throw SyntaxError(t)
        _i += 1
    End Sub

    Private Sub ExpectSym(s As String)
        Dim t = Peek()
        If t Is Nothing OrElse Not t.IsSym(s) Then Throw SyntaxError(t)
        _i += 1
    End Sub

    Public Shared Function SyntaxError(t As Tok) As TSqlException
        If t Is Nothing Then Return New TSqlException(102, "Incorrect syntax near the end of the batch.")
        Return New TSqlException(102, "Incorrect syntax near '" & t.Text & "'.")
    End Function

    Private Function AtStatementEnd() As Boolean
        Dim t = Peek()
        Return t Is Nothing OrElse t.IsSym(";") OrElse (t.Kind = TokKind.Word AndAlso StatementWords.Contains(t.Text))
    End Function

    ''' <summary>
    ''' Reads tokens up to the next statement start at parenthesis depth 0 (CASE ... END kept whole).
    ''' allowSelect/allowSet let one SELECT (INSERT ... SELECT) or SET (UPDATE ... SET) through.
    ''' </summary>
    Private Function ReadUntil(stopAtComma As Boolean, allowSelect As Boolean, ParamArray stopWords() As String) As List(Of Tok)
        Return ReadSql(stopAtComma, allowSelect, False, stopWords)
    End Function

    Private Function ReadSql(stopAtComma As Boolean, allowSelect As Boolean, allowSet As Boolean, ParamArray stopWords() As String) As List(Of Tok)
        Dim list As New List(Of Tok)
        Dim depth = 0, caseDepth = 0
        While _i < _t.Count
            Dim t = _t(_i)
            If t.IsSym("(") Then
                depth += 1
            ElseIf t.IsSym(")") Then
                If depth = 0 Then Exit While
                depth -= 1
            ElseIf depth = 0 Then
                If t.IsSym(";") OrElse (stopAtComma AndAlso t.IsSym(",")) Then Exit While
                If allowSelect AndAlso t.IsWord("VALUES", "DEFAULT") Then allowSelect = False
                If t.IsWord("CASE") Then
                    caseDepth += 1
                ElseIf caseDepth > 0 AndAlso t.IsWord("END") Then
                    caseDepth -= 1
                ElseIf caseDepth = 0 AndAlso t.Kind = TokKind.Word Then
                    If stopWords.Length > 0 AndAlso t.IsWord(stopWords) Then Exit While
                    If StatementWords.Contains(t.Text) Then
                        Dim prev = If(list.Count > 0, list(list.Count - 1), Nothing)
                        If t.IsWord("SELECT") AndAlso (allowSelect OrElse (prev IsNot Nothing AndAlso prev.IsWord("UNION", "ALL", "EXCEPT", "INTERSECT"))) Then
                            allowSelect = False
                        ElseIf t.IsWord("SET") AndAlso allowSet Then
                            allowSet = False
                        ElseIf t.IsWord("DELETE", "UPDATE") AndAlso list.Count > 1 AndAlso prev.IsWord("ON") AndAlso list(list.Count - 2).IsSym(")") Then
                            ' REFERENCES T (c) ON DELETE / ON UPDATE of a foreign key
                        Else
                            Exit While
                        End If
                    End If
                End If
            End If
            list.Add(t)
            _i += 1
        End While
        Return list
    End Function

    Public Function ReadObjectName() As String
        Dim parts As New List(Of String)
        Do
            Dim t = Advance()
            If Not t.IsName Then Throw SyntaxError(t)
            parts.Add(t.Text)
            If Peek() IsNot Nothing AndAlso Peek().IsSym(".") Then
                _i += 1
            Else
                Exit Do
            End If
        Loop
        ' Only the last part of a dotted name is kept, so schema and database qualifiers are lost
        ' and dbo.P and sales.P give the same name here, while SQL Server resolves each part and
        ' keeps them apart.
        Return parts(parts.Count - 1)
    End Function

    Public Function ReadType() As TsqlType
        Dim t = Advance()
        If Not t.IsName Then Throw SyntaxError(t)
        Dim ty As New TsqlType With {.Name = t.Text.ToUpperInvariant()}
        If Peek() IsNot Nothing AndAlso Peek().IsSym(".") Then
            _i += 1
            ty.Name = Advance().Text.ToUpperInvariant()
        End If
        If ty.Name = "DOUBLE" AndAlso PeekIs("PRECISION") Then _i += 1
        If ty.Name.EndsWith("CHAR") OrElse ty.Name.EndsWith("BINARY") Then ty.Length = 1
        If ty.Name = "DECIMAL" OrElse ty.Name = "NUMERIC" Then ty.Length = 18
        If Peek() IsNot Nothing AndAlso Peek().IsSym("(") Then
            _i += 1
            Dim a = Advance()
            ' A length of -1 in parentheses is read here as MAX, while SQL Server rejects a
            ' negative length as a syntax error.
            If a.IsSym("-") Then
                Advance()
                a = New Tok(TokKind.Word, "MAX")
            End If
            ty.Length = If(a.IsWord("MAX"), Integer.MaxValue, CInt(Val(a.Text)))
            If Peek().IsSym(",") Then
                _i += 1
                ty.Scale = CInt(Val(Advance().Text))
            End If
            ExpectSym(")")
        End If
        If ty.Name = "MONEY" Then ty.Length = 19 : ty.Scale = 4
        If ty.Name = "SMALLMONEY" Then ty.Length = 10 : ty.Scale = 4
        Return ty
    End Function

    ' ---- statements ----

    Public Function ParseStatement() As Stmt
        Dim t = Peek()
        If t.Kind <> TokKind.Word Then Throw SyntaxError(t)
        Select Case t.Up
            Case "BEGIN"
                _i += 1
                If PeekIs("TRAN", "TRANSACTION") Then
                    _i += 1
                    Return New SimpleStmt With {.Kind = "BEGINTRAN", .Name = ReadOptionalName()}
                End If
                If PeekIs("TRY", "CATCH") Then Throw New TSqlException(102, "TRY/CATCH is not supported by the stand-in.")
                Dim b As New BlockStmt
                While SkipSemis() AndAlso Not PeekIs("END")
                    b.Body.Add(ParseStatement())
                End While
                Expect("END")
                Return b
            Case "IF", "WHILE"
                _i += 1
                Dim cond = ReadSql(False, False, False)
                If cond.Count = 0 Then Throw SyntaxError(Peek())
                SkipSemis()
                Dim body = ParseStatement()
                If t.Up = "WHILE" Then Return New WhileStmt With {.Cond = cond, .Body = body}
                Dim s As New IfStmt With {.Cond = cond, .ThenS = body}
                Dim save = _i
                If SkipSemis() AndAlso PeekIs("ELSE") Then
                    _i += 1
                    SkipSemis()
                    s.ElseS = ParseStatement()
                Else
                    _i = save
                End If
                Return s
            Case "ELSE", "END"
                Throw SyntaxError(t)
            Case "BREAK", "CONTINUE"
                _i += 1
                Return New SimpleStmt With {.Kind = t.Up}
            Case "RETURN"
                _i += 1
                Return New SimpleStmt With {.Kind = "RETURN", .Expr = If(AtStatementEnd(), Nothing, ReadSql(False, False, False))}
            Case "PRINT"
                _i += 1
                Return New SimpleStmt With {.Kind = "PRINT", .Expr = ReadSql(False, False, False)}
            Case "COMMIT", "ROLLBACK", "SAVE"
                _i += 1
                If PeekIs("TRAN", "TRANSACTION", "WORK") Then _i += 1
                Return New SimpleStmt With {.Kind = t.Up, .Name = ReadOptionalName()}
            Case "OPEN", "CLOSE", "DEALLOCATE"
                _i += 1
                ' GLOBAL is skipped, so OPEN GLOBAL c and OPEN c name the same cursor in this
                ' stub, while SQL Server keeps a global and a local cursor of the same name apart.
                If PeekIs("GLOBAL") Then _i += 1
                Return New SimpleStmt With {.Kind = t.Up, .Name = Advance().Text}
            Case "USE"
                _i += 1
                Return New SimpleStmt With {.Kind = "USE", .Name = Advance().Text}
            Case "FETCH"
                Return ParseFetch()
            Case "DECLARE"
                Return ParseDeclare()
            Case "SET"
                _i += 1
                If Peek() IsNot Nothing AndAlso Peek().Kind = TokKind.Var Then
                    Dim s As New SetVarStmt With {.Name = Advance().Text}
                    Dim op = Advance()
                    If Not (op.IsSym("=") OrElse op.IsSym("+=") OrElse op.IsSym("-=") OrElse op.IsSym("*=") OrElse op.IsSym("/=")) Then Throw SyntaxError(op)
                    s.Op = op.Text
                    s.Expr = ReadSql(False, False, False)
                    Return s
                End If
                Return New SetOptionStmt With {.Toks = ReadSql(False, False, False)}
            Case "SELECT"
                Return ParseSelect()
            Case "INSERT"
                _i += 1
                Dim toks = ReadSql(False, True, False)
                toks.Insert(0, t)
                Return New SqlStmt With {.Verb = "INSERT", .Toks = toks}
            Case "UPDATE"
                _i += 1
                Dim toks = ReadSql(False, False, True)
                toks.Insert(0, t)
                Return New SqlStmt With {.Verb = "UPDATE", .Toks = toks}
            Case "DELETE", "TRUNCATE", "MERGE"
                _i += 1
                Dim toks = ReadSql(False, False, False)
                toks.Insert(0, t)
                Return New SqlStmt With {.Verb = t.Up, .Toks = toks}
            Case "CREATE", "ALTER"
                Dim what = Peek(1)
                If what IsNot Nothing AndAlso what.IsWord("PROC", "PROCEDURE") Then
                    Dim text = _source.Substring(t.Pos)
                    _i += 2
                    Dim name = ReadObjectName()
                    _i = _t.Count
                    Return New CreateProcStmt With {.Name = name, .Text = text}
                End If
                If what IsNot Nothing AndAlso what.IsWord("VIEW", "FUNCTION", "TRIGGER") Then
                    Dim rest = _t.GetRange(_i, _t.Count - _i)
                    _i = _t.Count
                    Return New SqlStmt With {.Verb = t.Up, .Toks = rest}
                End If
                _i += 1
                Dim toks = ReadSql(False, False, False)
                toks.Insert(0, t)
                Return New SqlStmt With {.Verb = t.Up, .Toks = toks}
            Case "DROP"
                If Peek(1) IsNot Nothing AndAlso Peek(1).IsWord("PROC", "PROCEDURE") Then
                    _i += 2
                    If PeekIs("IF") Then _i += 2
                    Dim d As New DropProcStmt
                    Do
                        d.Names.Add(ReadObjectName())
                        If Peek() Is Nothing OrElse Not Peek().IsSym(",") Then Exit Do
                        _i += 1
                    Loop
                    Return d
                End If
                _i += 1
                Dim toks = ReadSql(False, False, False)
                toks.Insert(0, t)
                Return New SqlStmt With {.Verb = "DROP", .Toks = toks}
            Case "EXEC", "EXECUTE"
                Return ParseExec()
            Case "RAISERROR"
                _i += 1
                ExpectSym("(")
                Dim r As New RaiseErrorStmt
                Do
                    r.Args.Add(ReadSql(True, False, False))
                    If Peek().IsSym(",") Then _i += 1 Else Exit Do
                Loop
                ExpectSym(")")
                ' The WITH options of RAISERROR (LOG, NOWAIT, SETERROR) are read and dropped here,
                ' while SQL Server acts on them, for example by sending the message at once for
                ' NOWAIT.
                If PeekIs("WITH") Then
                    _i += 1
                    Do
                        Advance()
                        If Peek() Is Nothing OrElse Not Peek().IsSym(",") Then Exit Do
                        _i += 1
                    Loop
                End If
                Return r
            Case "WITH"
                Dim toks = ReadSql(False, True, False)
                Return New SqlStmt With {.Verb = "SELECT", .Toks = toks}
            ' GOTO is in the statement word list but falls through to here and raises error 102,
            ' and so does a label line such as "done:". SQL Server supports both.
            Case Else
                Throw SyntaxError(t)
        End Select
    End Function

    Private Function ReadOptionalName() As String
        Dim t = Peek()
        If t Is Nothing OrElse t.IsSym(";") Then Return Nothing
        If t.Kind = TokKind.Var OrElse t.Kind = TokKind.Quoted OrElse (t.Kind = TokKind.Word AndAlso Not StatementWords.Contains(t.Text)) Then
            _i += 1
            Return t.Text
        End If
        Return Nothing
    End Function

    Private Function ParseSelect() As Stmt
        Dim start = _i
        Dim toks = ReadSql(False, True, False)
        ' SELECT [ALL|DISTINCT] [TOP n] @a = expr, @b = expr FROM ...
        Dim j = 1
        While j < toks.Count AndAlso toks(j).IsWord("ALL", "DISTINCT") : j += 1 : End While
        If j < toks.Count AndAlso toks(j).IsWord("TOP") Then
            j += 1
            If j < toks.Count AndAlso toks(j).IsSym("(") Then
                While Not toks(j).IsSym(")") : j += 1 : End While
            End If
            j += 1
        End If
        If j + 1 < toks.Count AndAlso toks(j).Kind = TokKind.Var AndAlso toks(j + 1).IsSym("=") Then
            Dim s As New SelectAssignStmt
            Dim outToks = toks.GetRange(0, j)
            Dim depth = 0
            Dim expectTarget = True
            Dim k = j
            While k < toks.Count
                Dim t = toks(k)
                If depth = 0 AndAlso expectTarget Then
                    If t.Kind <> TokKind.Var OrElse k + 1 >= toks.Count OrElse Not toks(k + 1).IsSym("=") Then
                        Throw New TSqlException(141, "A SELECT statement that assigns a value to a variable must not be combined with data-retrieval operations.")
                    End If
                    s.Targets.Add(t.Text)
                    k += 2
                    expectTarget = False
                    Continue While
                End If
                If t.IsSym("(") Then depth += 1
                If t.IsSym(")") Then depth -= 1
                If depth = 0 AndAlso t.IsSym(",") Then expectTarget = True
                outToks.Add(t)
                k += 1
                If depth = 0 AndAlso k < toks.Count AndAlso toks(k).IsWord("FROM", "WHERE", "GROUP", "ORDER", "HAVING", "UNION") Then
                    outToks.AddRange(toks.GetRange(k, toks.Count - k))
                    Exit While
                End If
            End While
            s.Toks = outToks
            Return s
        End If
        Return New SqlStmt With {.Verb = "SELECT", .Toks = toks}
    End Function

    Private Function ParseDeclare() As Stmt
        _i += 1
        If Peek().Kind <> TokKind.Var AndAlso Peek(1) IsNot Nothing AndAlso Peek(1).IsWord("CURSOR", "INSENSITIVE", "SCROLL") Then
            Dim c As New DeclareCursorStmt With {.Name = Advance().Text}
            ' Cursor options between the name and FOR, such as SCROLL, STATIC or KEYSET, are
            ' skipped and not recorded, while SQL Server applies them to how the cursor behaves.
            While Not PeekIs("FOR") : Advance() : End While
            _i += 1
            c.Toks = ReadSql(False, True, False, "FOR")
            ' FOR READ ONLY and FOR UPDATE OF with its column list are consumed and dropped here,
            ' while in SQL Server they decide whether the cursor allows positioned updates.
            If PeekIs("FOR") Then
                _i += 1
                If PeekIs("READ") Then
                    _i += 2
                ElseIf PeekIs("UPDATE") Then
                    _i += 1
                    If PeekIs("OF") Then
                        _i += 1
                        Do
                            Advance()
                            If Peek() Is Nothing OrElse Not Peek().IsSym(",") Then Exit Do
                            _i += 1
                        Loop
                    End If
                End If
            End If
            Return c
        End If
        Dim d As New DeclareStmt
        Do
            Dim v = Advance()
            If v.Kind <> TokKind.Var Then Throw SyntaxError(v)
            Dim decl As New VarDecl With {.Name = v.Text}
            If PeekIs("AS") Then _i += 1
            If PeekIs("TABLE", "CURSOR") Then Throw New TSqlException(102, "Table and cursor variables are not supported by the stand-in.")
            decl.Type = ReadType()
            If Peek() IsNot Nothing AndAlso Peek().IsSym("=") Then
                _i += 1
                decl.Init = ReadSql(True, False, False)
            End If
            d.Vars.Add(decl)
            If Peek() Is Nothing OrElse Not Peek().IsSym(",") Then Exit Do
            _i += 1
        Loop
        Return d
    End Function

    Private Function ParseFetch() As Stmt
        _i += 1
        Dim f As New FetchStmt
        If PeekIs("NEXT", "PRIOR", "FIRST", "LAST") Then
            f.Direction = Advance().Up
        ElseIf PeekIs("ABSOLUTE", "RELATIVE") Then
            f.Direction = Advance().Up
            f.Amount = ReadSql(False, False, False, "FROM")
        End If
        If PeekIs("FROM") Then _i += 1
        If PeekIs("GLOBAL") Then _i += 1
        f.Cursor = Advance().Text
        If PeekIs("INTO") Then
            _i += 1
            Do
                f.Into.Add(Advance().Text)
                If Peek() Is Nothing OrElse Not Peek().IsSym(",") Then Exit Do
                _i += 1
            Loop
        End If
        Return f
    End Function

    Private Function ParseExec() As Stmt
        _i += 1
        Dim e As New ExecStmt
        If Peek().IsSym("(") Then
            _i += 1
            e.Dynamic = ReadSql(False, False, False)
            ExpectSym(")")
            Return e
        End If
        If Peek().Kind = TokKind.Var AndAlso Peek(1) IsNot Nothing AndAlso Peek(1).IsSym("=") Then
            e.ReturnVar = Advance().Text
            _i += 1
        End If
        e.ProcName = ReadObjectName()
        While Not AtStatementEnd()
            Dim a As New ExecArg
            If Peek().Kind = TokKind.Var AndAlso Peek(1) IsNot Nothing AndAlso Peek(1).IsSym("=") Then
                a.Name = Advance().Text
                _i += 1
            End If
            a.Expr = ReadSql(True, False, False, "OUTPUT", "OUT")
            If PeekIs("OUTPUT", "OUT") Then
                _i += 1
                a.IsOutput = True
            End If
            e.Args.Add(a)
            If Peek() Is Nothing OrElse Not Peek().IsSym(",") Then Exit While
            _i += 1
        End While
        Return e
    End Function

End Class
