' Stands in for Microsoft SQL Server (T-SQL dialect): rewrites one T-SQL statement or expression into SQLite SQL.
' Handled: [names], dbo. prefixes, table hints (NOLOCK ...), TOP n -> LIMIT, INSERT without INTO, UPDATE/DELETE ... FROM,
' TRUNCATE, CREATE TABLE/INDEX (IDENTITY, CLUSTERED, ON [PRIMARY], (MAX)), ISNULL, GETDATE() [+/- n], DATEADD, DATEDIFF,
' DATEPART, CONVERT, CAST, LEN, CHARINDEX, LEFT/RIGHT, '+' next to a string literal or string variable, @variables
' (bound as SQLite parameters) and @@ROWCOUNT-style globals. Text columns get COLLATE NOCASE, like a CI collation.

''' <summary>A SQLite statement and the variable names (lower case, no @) it binds.</summary>
Friend Class SqliteText
    Public Sql As String
    Public Vars As New HashSet(Of String)
End Class

Friend Class TSqlTranslator
    Private ReadOnly _isStringVar As Func(Of String, Boolean)
    Private _vars As HashSet(Of String)

    Private Shared ReadOnly Hints As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "NOLOCK", "READUNCOMMITTED", "READCOMMITTED", "ROWLOCK", "PAGLOCK", "TABLOCK", "TABLOCKX", "UPDLOCK", "XLOCK",
        "HOLDLOCK", "NOWAIT", "READPAST", "SERIALIZABLE", "REPEATABLEREAD"}

    Public Sub New(isStringVar As Func(Of String, Boolean))
        _isStringVar = isStringVar
    End Sub

    Public Shared Function VarParam(name As String) As String
        If name.StartsWith("@@") Then Return "__" & name.Substring(2).ToLowerInvariant()
        Return name.Substring(1).ToLowerInvariant()
    End Function

    Public Shared Function QuoteName(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    ''' <summary>Translates an expression (IF condition, SET value, ...).</summary>
    Public Function Expression(toks As List(Of Tok)) As SqliteText
        Dim t = Prepare(toks)
        Return Finish(t)
    End Function

    ''' <summary>Translates a statement; CREATE TABLE may give several SQLite statements.</summary>
    Public Function Statement(toks As List(Of Tok)) As List(Of SqliteText)
        Dim t = Prepare(toks)
        Dim result As New List(Of SqliteText)
        Dim first = t(0)
        If first.IsWord("CREATE") AndAlso t.Count > 1 AndAlso t(1).IsWord("TABLE") Then Return CreateTable(t)
        If first.IsWord("ALTER") AndAlso t.Count > 4 AndAlso t(1).IsWord("TABLE") AndAlso t(3).IsWord("ADD") AndAlso Not t(4).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
            Dim head = "ALTER TABLE " & QuoteName(t(2).Text) & " ADD COLUMN "
            For Each def In SplitTop(t.GetRange(4, t.Count - 4))
                Dim dateCol As String = Nothing
                result.Add(Finish(Nothing, head & ColumnDef(def, Nothing, dateCol)))
            Next
            Return result
        End If
        If first.IsWord("CREATE") Then
            t.RemoveAll(Function(x) x.IsWord("CLUSTERED", "NONCLUSTERED"))
            Dim close = t.FindIndex(Function(x) x.IsSym(")"))
            ' For CREATE INDEX everything after the first closing parenthesis is cut, so INCLUDE,
            ' WITH options and a filtered index's WHERE are dropped. A filtered UNIQUE index then
            ' checks uniqueness over all rows, while SQL Server checks only the rows that match
            ' the filter.
            If close > 0 AndAlso t(1).IsWord("INDEX", "UNIQUE") Then t.RemoveRange(close + 1, t.Count - close - 1)
        ElseIf first.IsWord("INSERT") Then
            If Not t(1).IsWord("INTO") Then t.Insert(1, New Tok(TokKind.Word, "INTO"))
        ElseIf first.IsWord("UPDATE") Then
            t = RewriteUpdate(t)
        ElseIf first.IsWord("DELETE") Then
            t = RewriteDelete(t)
        ElseIf first.IsWord("TRUNCATE") Then
            ' TRUNCATE becomes a plain DELETE FROM, so the AUTOINCREMENT counter of an IDENTITY
            ' column keeps its value, while SQL Server's TRUNCATE TABLE restarts the identity at
            ' its seed.
            t = New List(Of Tok) From {New Tok(TokKind.Word, "DELETE"), New Tok(TokKind.Word, "FROM"), t(2)}
        End If
        result.Add(Finish(t))
        Return result
    End Function

    Private Function Finish(t As List(Of Tok), Optional sql As String = Nothing) As SqliteText
        Dim r As New SqliteText
        _vars = r.Vars
        r.Sql = If(sql, Render(t))
        Return r
    End Function

    ' ---- token-level preparation ----

    Private Function Prepare(toks As List(Of Tok)) As List(Of Tok)
        Dim t As New List(Of Tok)(toks)
        Dim i = 0
        While i < t.Count
            ' (NOLOCK), WITH (NOLOCK, ROWLOCK)
            If t(i).IsSym("(") AndAlso i + 2 < t.Count AndAlso t(i + 1).Kind = TokKind.Word AndAlso Hints.Contains(t(i + 1).Text) AndAlso
               (t(i + 2).IsSym(")") OrElse t(i + 2).IsSym(",")) Then
                ' Table hints and the WITH before them are removed, so locking hints such as
                ' UPDLOCK, HOLDLOCK or TABLOCKX take no locks here, while SQL Server takes the
                ' locks they name.
                Dim close = Matching(t, i)
                Dim from = If(i > 0 AndAlso t(i - 1).IsWord("WITH"), i - 1, i)
                t.RemoveRange(from, close - from + 1)
                i = from
                Continue While
            End If
            ' dbo.name
            If t(i).IsName AndAlso t(i).Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso i + 1 < t.Count AndAlso t(i + 1).IsSym(".") Then
                t.RemoveRange(i, 2)
                Continue While
            End If
            ' OPTION (RECOMPILE ...)
            If t(i).IsWord("OPTION") AndAlso i + 1 < t.Count AndAlso t(i + 1).IsSym("(") Then
                ' OPTION query hints are dropped and have no effect in this stub, while SQL Server
                ' applies them when it compiles the statement.
                t.RemoveRange(i, Matching(t, i + 1) - i + 1)
                Continue While
            End If
            i += 1
        End While
        MoveTop(t)
        Return t
    End Function

    Private Shared Function Matching(t As List(Of Tok), open As Integer) As Integer
        Dim depth = 0
        For k = open To t.Count - 1
            If t(k).IsSym("(") Then depth += 1
            If t(k).IsSym(")") Then
                depth -= 1
                If depth = 0 Then Return k
            End If
        Next
        Throw New TSqlException(102, "Incorrect syntax near '('.")
    End Function

    ''' <summary>SELECT [DISTINCT] TOP n ... -> SELECT [DISTINCT] ... LIMIT n (at the end of that SELECT).</summary>
    Private Shared Sub MoveTop(t As List(Of Tok))
        Dim i = -1
        While i + 1 < t.Count
            i += 1
            If Not t(i).IsWord("SELECT") Then Continue While
            Dim j = i + 1
            While j < t.Count AndAlso t(j).IsWord("ALL", "DISTINCT") : j += 1 : End While
            If j >= t.Count OrElse Not t(j).IsWord("TOP") Then Continue While
            Dim limit As List(Of Tok)
            If t(j + 1).IsSym("(") Then
                Dim close = Matching(t, j + 1)
                limit = t.GetRange(j + 1, close - j)
                t.RemoveRange(j, close - j + 1)
            Else
                limit = New List(Of Tok) From {t(j + 1)}
                t.RemoveRange(j, 2)
            End If
            ' PERCENT is removed and its number is kept as a row count. TOP (10) PERCENT therefore
            ' yields LIMIT (10), which is ten rows, while SQL Server returns ten percent of the
            ' rows. WITH TIES is dropped as well, which loses the tied rows SQL Server would add.
            If j < t.Count AndAlso t(j).IsWord("PERCENT") Then t.RemoveAt(j)
            If j + 1 < t.Count AndAlso t(j).IsWord("WITH") AndAlso t(j + 1).IsWord("TIES") Then t.RemoveRange(j, 2)
            Dim k = j, depth = 0
            While k < t.Count
                If t(k).IsSym("(") Then depth += 1
                If t(k).IsSym(")") Then
                    If depth = 0 Then Exit While
                    depth -= 1
                End If
                If depth = 0 AndAlso (t(k).IsWord("UNION", "EXCEPT", "INTERSECT", "FOR") OrElse t(k).IsSym(";")) Then Exit While
                k += 1
            End While
            ' in a UNION a member's LIMIT needs its own subquery
            Dim wrap = (k < t.Count AndAlso t(k).IsWord("UNION", "EXCEPT", "INTERSECT")) OrElse (i > 0 AndAlso t(i - 1).IsWord("UNION", "ALL", "EXCEPT", "INTERSECT"))
            If wrap Then t.Insert(k, New Tok(TokKind.Sym, ")"))
            t.Insert(k, New Tok(TokKind.Word, "LIMIT"))
            t.InsertRange(k + 1, limit)
            If wrap Then
                t.InsertRange(i, {New Tok(TokKind.Word, "SELECT"), New Tok(TokKind.Sym, "*"), New Tok(TokKind.Word, "FROM"), New Tok(TokKind.Sym, "(")})
                i += 4
            End If
        End While
    End Sub

    ''' <summary>Index of the first word of the set at depth 0, from start on; -1 if none.</summary>
    Private Shared Function FindTop(t As List(Of Tok), start As Integer, ParamArray words() As String) As Integer
        Dim depth = 0
        For k = start To t.Count - 1
            If t(k).IsSym("(") Then depth += 1
            If t(k).IsSym(")") Then depth -= 1
            If depth = 0 AndAlso t(k).IsWord(words) Then Return k
        Next
        Return -1
    End Function

    Private Shared Function SplitTop(t As List(Of Tok)) As List(Of List(Of Tok))
        Dim parts As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim depth = 0
        For Each x In t
            If x.IsSym("(") Then depth += 1
            If x.IsSym(")") Then depth -= 1
            If depth = 0 AndAlso x.IsSym(",") Then
                parts.Add(cur)
                cur = New List(Of Tok)
            Else
                cur.Add(x)
            End If
        Next
        If cur.Count > 0 Then parts.Add(cur)
        Return parts
    End Function

    Private Class FromItem
        Public Name As List(Of Tok)
        Public [Alias] As String
        Public ReadOnly Property TableName As String
            Get
                Return Name(Name.Count - 1).Text
            End Get
        End Property
    End Class

    ''' <summary>Reads "T [AS] a, U b [INNER] JOIN V c ON cond"; ON conditions go to conds.</summary>
    Private Shared Function ParseFrom(t As List(Of Tok), conds As List(Of List(Of Tok))) As List(Of FromItem)
        Dim items As New List(Of FromItem)
        Dim i = 0
        While i < t.Count
            If t(i).IsSym(",") OrElse t(i).IsWord("INNER", "JOIN") Then
                i += 1
                Continue While
            End If
            If t(i).IsWord("LEFT", "RIGHT", "FULL", "CROSS", "OUTER") Then Throw New TSqlException(102, "Outer joins in UPDATE/DELETE ... FROM are not supported by the stand-in.")
            If t(i).IsWord("ON") Then
                Dim k = i + 1, depth = 0
                While k < t.Count AndAlso Not (depth = 0 AndAlso (t(k).IsSym(",") OrElse t(k).IsWord("INNER", "JOIN")))
                    If t(k).IsSym("(") Then depth += 1
                    If t(k).IsSym(")") Then depth -= 1
                    k += 1
                End While
                conds.Add(t.GetRange(i + 1, k - i - 1))
                i = k
                Continue While
            End If
            Dim item As New FromItem With {.Name = New List(Of Tok) From {t(i)}}
            i += 1
            While i + 1 < t.Count AndAlso t(i).IsSym(".")
                item.Name.Add(t(i))
                item.Name.Add(t(i + 1))
                i += 2
            End While
            If i < t.Count AndAlso t(i).IsWord("AS") Then i += 1
            If i < t.Count AndAlso t(i).IsName AndAlso Not t(i).IsWord("INNER", "JOIN", "ON", "LEFT", "RIGHT", "FULL", "CROSS") Then
                item.Alias = t(i).Text
                i += 1
            End If
            items.Add(item)
        End While
        Return items
    End Function

    Private Shared Function Words(ParamArray w() As String) As List(Of Tok)
        Return w.Select(Function(x) New Tok(TokKind.Word, x)).ToList()
    End Function

    Private Shared Function TableRef(item As FromItem) As List(Of Tok)
        Dim r As New List(Of Tok)(item.Name)
        If item.Alias IsNot Nothing AndAlso Not item.Alias.Equals(item.TableName, StringComparison.OrdinalIgnoreCase) Then
            r.Add(New Tok(TokKind.Word, "AS"))
            r.Add(New Tok(TokKind.Quoted, item.Alias))
        End If
        Return r
    End Function

    Private Shared Function FindItem(items As List(Of FromItem), name As String) As FromItem
        Dim hit = items.FirstOrDefault(Function(x) x.Alias IsNot Nothing AndAlso x.Alias.Equals(name, StringComparison.OrdinalIgnoreCase))
        If hit Is Nothing Then hit = items.FirstOrDefault(Function(x) x.TableName.Equals(name, StringComparison.OrdinalIgnoreCase))
        If hit Is Nothing Then Throw New TSqlException(4104, "The multi-part identifier """ & name & """ could not be bound.")
        Return hit
    End Function

    Private Shared Function WhereWith(conds As List(Of List(Of Tok)), where As List(Of Tok)) As List(Of Tok)
        Dim all As New List(Of List(Of Tok))(conds)
        If where IsNot Nothing AndAlso where.Count > 0 Then all.Add(where)
        Dim r As New List(Of Tok)
        For Each c In all
            r.Add(New Tok(TokKind.Word, If(r.Count = 0, "WHERE", "AND")))
            r.Add(New Tok(TokKind.Sym, "("))
            r.AddRange(c)
            r.Add(New Tok(TokKind.Sym, ")"))
        Next
        Return r
    End Function

    ''' <summary>UPDATE x SET [x].[c] = v FROM T x ... WHERE ... -> UPDATE T AS x SET c = v [FROM others] WHERE ...</summary>
    Private Function RewriteUpdate(t As List(Of Tok)) As List(Of Tok)
        Dim iSet = FindTop(t, 1, "SET")
        If iSet < 0 Then Throw TSqlParser.SyntaxError(t(t.Count - 1))
        Dim iFrom = FindTop(t, iSet, "FROM")
        Dim iWhere = FindTop(t, iSet, "WHERE")
        Dim setEnd = If(iFrom >= 0, iFrom, If(iWhere >= 0, iWhere, t.Count))
        Dim assign = t.GetRange(iSet + 1, setEnd - iSet - 1)
        ' SET [T].[C] = ...  ->  SET [C] = ...
        Dim k = 0, depth = 0, atStart = True
        While k < assign.Count
            If atStart AndAlso k + 3 < assign.Count AndAlso assign(k).IsName AndAlso assign(k + 1).IsSym(".") AndAlso assign(k + 2).IsName AndAlso
               (assign(k + 3).IsSym("=") OrElse assign(k + 3).IsSym("+=") OrElse assign(k + 3).IsSym("-=")) Then
                assign.RemoveRange(k, 2)
            End If
            atStart = False
            If assign(k).IsSym("(") Then depth += 1
            If assign(k).IsSym(")") Then depth -= 1
            If depth = 0 AndAlso assign(k).IsSym(",") Then atStart = True
            ' c += v  ->  c = c + v
            If depth = 0 AndAlso (assign(k).IsSym("+=") OrElse assign(k).IsSym("-=")) Then
                Dim col = assign(k - 1)
                Dim op = assign(k).Text.Substring(0, 1)
                assign(k) = New Tok(TokKind.Sym, "=")
                assign.InsertRange(k + 1, {col, New Tok(TokKind.Sym, op)})
            End If
            k += 1
        End While
        Dim where = If(iWhere >= 0, t.GetRange(iWhere + 1, t.Count - iWhere - 1), Nothing)
        Dim r As New List(Of Tok) From {t(0)}
        Dim conds As New List(Of List(Of Tok))
        If iFrom >= 0 Then
            Dim items = ParseFrom(t.GetRange(iFrom + 1, If(iWhere >= 0, iWhere, t.Count) - iFrom - 1), conds)
            Dim target = FindItem(items, t(iSet - 1).Text)
            items.Remove(target)
            r.AddRange(TableRef(target))
            r.Add(New Tok(TokKind.Word, "SET"))
            r.AddRange(assign)
            If items.Count > 0 Then
                r.Add(New Tok(TokKind.Word, "FROM"))
                For n = 0 To items.Count - 1
                    If n > 0 Then r.Add(New Tok(TokKind.Sym, ","))
                    r.AddRange(items(n).Name)
                    If items(n).Alias IsNot Nothing Then r.Add(New Tok(TokKind.Quoted, items(n).Alias))
                Next
            End If
        Else
            r.AddRange(t.GetRange(1, iSet - 1))
            r.Add(New Tok(TokKind.Word, "SET"))
            r.AddRange(assign)
        End If
        r.AddRange(WhereWith(conds, where))
        Return r
    End Function

    ''' <summary>DELETE T WHERE / DELETE [T] FROM T [a] WHERE -> DELETE FROM T [AS a] WHERE (rowid IN (...) for joins).</summary>
    Private Function RewriteDelete(t As List(Of Tok)) As List(Of Tok)
        Dim i = 1
        If t(1).IsWord("FROM") Then i = 2
        Dim iFrom = FindTop(t, i, "FROM")
        Dim iWhere = FindTop(t, i, "WHERE")
        Dim where = If(iWhere >= 0, t.GetRange(iWhere + 1, t.Count - iWhere - 1), Nothing)
        Dim conds As New List(Of List(Of Tok))
        Dim r = Words("DELETE", "FROM")
        If iFrom < 0 Then
            Dim items = ParseFrom(t.GetRange(i, If(iWhere >= 0, iWhere, t.Count) - i), conds)
            r.AddRange(TableRef(items(0)))
            r.AddRange(WhereWith(conds, where))
            Return r
        End If
        Dim targetName = t(iFrom - 1).Text
        Dim fromToks = t.GetRange(iFrom + 1, If(iWhere >= 0, iWhere, t.Count) - iFrom - 1)
        Dim all = ParseFrom(fromToks, conds)
        Dim target = FindItem(all, targetName)
        If all.Count = 1 Then
            r.AddRange(TableRef(target))
            r.AddRange(WhereWith(conds, where))
            Return r
        End If
        r.AddRange(target.Name)
        r.AddRange(Words("WHERE", "rowid", "IN"))
        r.Add(New Tok(TokKind.Sym, "("))
        r.Add(New Tok(TokKind.Word, "SELECT"))
        r.Add(New Tok(TokKind.Quoted, If(target.Alias, target.TableName)))
        r.Add(New Tok(TokKind.Sym, "."))
        r.Add(New Tok(TokKind.Word, "rowid"))
        r.Add(New Tok(TokKind.Word, "FROM"))
        r.AddRange(fromToks)
        If where IsNot Nothing Then
            r.Add(New Tok(TokKind.Word, "WHERE"))
            r.AddRange(where)
        End If
        r.Add(New Tok(TokKind.Sym, ")"))
        Return r
    End Function

    ' ---- CREATE TABLE ----

    Private Function CreateTable(t As List(Of Tok)) As List(Of SqliteText)
        Dim open = t.FindIndex(Function(x) x.IsSym("("))
        Dim name = t(open - 1).Text
        Dim temp = name.StartsWith("#")
        Dim close = Matching(t, open)
        Dim defs As New List(Of String)
        Dim dateCols As New List(Of String)
        Dim identity As String = Nothing
        Dim parts = SplitTop(t.GetRange(open + 1, close - open - 1))
        For Each p In parts
            If p(0).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "INDEX") Then Continue For
            Dim dateCol As String = Nothing
            Dim def = ColumnDef(p, identity, dateCol)
            If dateCol IsNot Nothing Then dateCols.Add(dateCol)
            defs.Add(def)
        Next
        For Each p In parts
            If Not p(0).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then Continue For
            Dim c = p.Where(Function(x) Not x.IsWord("CLUSTERED", "NONCLUSTERED")).ToList()
            Dim w = FindTop(c, 0, "WITH", "ON")
            While w > 0 AndAlso Not (c(w).IsWord("ON") AndAlso w + 1 < c.Count AndAlso c(w + 1).IsWord("DELETE", "UPDATE"))
                c.RemoveRange(w, c.Count - w)
                w = FindTop(c, 0, "WITH", "ON")
            End While
            Dim pk = FindTop(c, 0, "PRIMARY")
            If pk >= 0 AndAlso identity IsNot Nothing Then
                Dim cols = c.Skip(pk).Where(Function(x) x.IsName AndAlso Not x.IsWord("PRIMARY", "KEY", "ASC", "DESC")).ToList()
                If cols.Count = 1 AndAlso cols(0).Text.Equals(identity, StringComparison.OrdinalIgnoreCase) Then Continue For
            End If
            defs.Add(Render(c))
        Next
        Dim result As New List(Of SqliteText)
        result.Add(Finish(Nothing, "CREATE " & If(temp, "TEMP ", "") & "TABLE " & QuoteName(name) & " (" & String.Join(", ", defs) & ")"))
        If dateCols.Count > 0 AndAlso Not temp Then
            Dim q = QuoteName(name)
            Dim sets = String.Join(", ", dateCols.Select(Function(c) QuoteName(c) & " = tsql_dt(" & QuoteName(c) & ")"))
            Dim body = " BEGIN UPDATE " & q & " SET " & sets & " WHERE rowid = NEW.rowid; END"
            result.Add(Finish(Nothing, "CREATE TRIGGER " & QuoteName(name & "__dt_ins") & " AFTER INSERT ON " & q & body))
            result.Add(Finish(Nothing, "CREATE TRIGGER " & QuoteName(name & "__dt_upd") & " AFTER UPDATE OF " &
                                         String.Join(", ", dateCols.Select(AddressOf QuoteName)) & " ON " & q & body))
        End If
        Return result
    End Function

    ''' <summary>One column definition: IDENTITY becomes INTEGER PRIMARY KEY AUTOINCREMENT, text gets NOCASE.</summary>
    Private Function ColumnDef(p As List(Of Tok), ByRef identity As String, ByRef dateCol As String) As String
        Dim colName = p(0).Text
        Dim typeToks As New List(Of Tok) From {p(1)}
        Dim k = 2
        If k < p.Count AndAlso p(k).IsSym("(") Then
            Dim close = Matching(p, k)
            typeToks.AddRange(p.GetRange(k, close - k + 1))
            k = close + 1
        End If
        Dim ty = TsqlType.Parse(String.Join(" ", typeToks.Select(Function(x) x.Text)))
        Dim rest As New List(Of Tok)
        Dim isIdentity = False
        While k < p.Count
            Dim x = p(k)
            If x.IsWord("IDENTITY") Then
                isIdentity = True
                ' The seed and increment in IDENTITY(seed, increment) are skipped, so numbering
                ' follows SQLite AUTOINCREMENT, counting up by one from the highest rowid used so
                ' far, rather than from the seed and step that SQL Server uses.
                If k + 1 < p.Count AndAlso p(k + 1).IsSym("(") Then k = Matching(p, k + 1)
            ElseIf x.IsWord("COLLATE") Then
                ' A declared collation and its name are skipped, and string columns get NOCASE
                ' regardless. A case-sensitive collation that SQL Server would honor on the column
                ' is therefore lost here.
                k += 1
            ElseIf x.IsWord("NOT") AndAlso k + 2 < p.Count AndAlso p(k + 1).IsWord("FOR") Then
                k += 2
            ElseIf Not x.IsWord("CLUSTERED", "NONCLUSTERED", "ROWGUIDCOL", "SPARSE") Then
                rest.Add(x)
            End If
            k += 1
        End While
        Dim typeText As String
        If isIdentity Then
            identity = colName
            Dim pk = rest.FindIndex(Function(x) x.IsWord("PRIMARY"))
            If pk >= 0 Then rest.RemoveRange(pk, 2)
            typeText = "INTEGER PRIMARY KEY AUTOINCREMENT"
        Else
            typeText = ty.Name.ToLowerInvariant()
            If ty.Length = Integer.MaxValue Then
                typeText &= "(-1)"
            ElseIf typeToks.Count > 1 Then
                typeText &= "(" & ty.Length & If(ty.Scale > 0 OrElse ty.Name = "DECIMAL" OrElse ty.Name = "NUMERIC", "," & ty.Scale, "") & ")"
            End If
            If ty.IsString Then typeText &= " COLLATE NOCASE"
            If ty.IsDate Then dateCol = colName
        End If
        Return QuoteName(colName) & " " & typeText & If(rest.Count > 0, " " & Render(rest), "")
    End Function

    ' ---- rendering ----

    Private Function IsStringOperand(t As Tok) As Boolean
        If t Is Nothing Then Return False
        Return t.Kind = TokKind.Str OrElse (t.Kind = TokKind.Var AndAlso Not t.Text.StartsWith("@@") AndAlso _isStringVar(t.Text))
    End Function

    Private Function Render(t As List(Of Tok)) As String
        Dim out As New List(Of String)
        Dim i = 0
        While i < t.Count
            Dim tk = t(i)
            Dim nxt = If(i + 1 < t.Count, t(i + 1), Nothing)
            Select Case tk.Kind
                Case TokKind.Str
                    out.Add("'" & tk.Text.Replace("'", "''") & "'")
                Case TokKind.Quoted
                    out.Add(QuoteName(tk.Text))
                Case TokKind.Hex
                    out.Add("x'" & If(tk.Text.Length Mod 2 = 1, "0", "") & tk.Text & "'")
                Case TokKind.Num
                    out.Add(tk.Text)
                Case TokKind.Var
                    ' @@IDENTITY and SCOPE_IDENTITY() both map to last_insert_rowid(). That gives
                    ' 0 when no row was inserted, where SQL Server gives NULL, and it does not
                    ' separate the current scope from triggers the way SQL Server does.
                    If tk.Text.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                        out.Add("last_insert_rowid()")
                    Else
                        Dim p = VarParam(tk.Text)
                        _vars.Add(p)
                        out.Add("@" & p)
                    End If
                Case TokKind.Sym
                    Select Case tk.Text
                        Case "+"
                            out.Add(If(IsStringOperand(If(i > 0, t(i - 1), Nothing)) OrElse IsStringOperand(nxt), "||", "+"))
                        Case "!<" : out.Add(">=")
                        Case "!>" : out.Add("<=")
                        Case Else : out.Add(tk.Text)
                    End Select
                Case TokKind.Word
                    If tk.Text.StartsWith("#") Then
                        out.Add(QuoteName(tk.Text))
                    ElseIf nxt IsNot Nothing AndAlso nxt.IsSym("(") Then
                        i = RenderCall(t, i, out)
                        Continue While
                    ElseIf tk.IsWord("CURRENT_TIMESTAMP") Then
                        out.Add("tsql_getdate()")
                    Else
                        out.Add(tk.Text)
                    End If
            End Select
            i += 1
        End While
        Return String.Join(" ", out)
    End Function

    ''' <summary>Renders a function call at t(i) (name followed by "("); returns the index to continue at.</summary>
    Private Function RenderCall(t As List(Of Tok), i As Integer, out As List(Of String)) As Integer
        Dim up = t(i).Up
        Select Case up
            Case "GETDATE", "SYSDATETIME", "GETUTCDATE"
                Dim fn = If(up = "GETUTCDATE", "tsql_getutcdate()", "tsql_getdate()")
                Dim k = i + 3
                ' GETDATE() - 1  ->  a day earlier
                If k + 1 < t.Count AndAlso (t(k).IsSym("+") OrElse t(k).IsSym("-")) AndAlso t(k + 1).Kind = TokKind.Num AndAlso
                   Not (k + 2 < t.Count AndAlso (t(k + 2).IsSym("*") OrElse t(k + 2).IsSym("/"))) Then
                    out.Add("tsql_dateadd('DAY', " & t(k).Text & t(k + 1).Text & ", " & fn & ")")
                    Return k + 2
                End If
                out.Add(fn)
                Return k
            Case "DATEADD", "DATEDIFF", "DATEPART", "DATENAME"
                out.Add("tsql_" & up.ToLowerInvariant() & "('" & t(i + 2).Text.ToUpperInvariant() & "'")
                Return i + 3
            Case "YEAR", "MONTH", "DAY"
                out.Add("tsql_datepart('" & up & "',")
                Return i + 2
            Case "CONVERT"
                Dim comma = i + 2, depth = 0
                While depth > 0 OrElse Not t(comma).IsSym(",")
                    If t(comma).IsSym("(") Then depth += 1
                    If t(comma).IsSym(")") Then depth -= 1
                    comma += 1
                End While
                out.Add("tsql_convert('" & String.Join("", t.GetRange(i + 2, comma - i - 2).Select(Function(x) x.Text)) & "'")
                Return comma
            Case "CAST"
                Dim close = Matching(t, i + 1)
                Dim asAt = FindTop(t.GetRange(i + 2, close - i - 2), 0, "AS") + i + 2
                out.Add("tsql_convert('" & String.Join("", t.GetRange(asAt + 1, close - asAt - 1).Select(Function(x) x.Text)) & "', " &
                        Render(t.GetRange(i + 2, asAt - i - 2)) & ")")
                Return close + 1
            Case Else
                Dim name As String
                Select Case up
                    Case "ISNULL" : name = "ifnull"
                    Case "SUBSTRING" : name = "substr"
                    Case "SCOPE_IDENTITY" : name = "last_insert_rowid"
                    Case "COUNT_BIG" : name = "count"
                    Case "LEN", "DATALENGTH", "CHARINDEX", "LEFT", "RIGHT", "NEWID", "ISNUMERIC", "REPLICATE", "SPACE", "FLOOR", "CEILING"
                        name = "tsql_" & up.ToLowerInvariant()
                    Case Else : name = t(i).Text
                End Select
                out.Add(name)
                Return i + 1
        End Select
    End Function

End Class
