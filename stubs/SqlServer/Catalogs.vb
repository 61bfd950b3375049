' Stands in for Microsoft SQL Server (databases): one SQLite file per Initial Catalog in the data folder. A catalog
' seen for the first time is created and every schema script (--schema files, or the *.sql files of a --schema
' folder in name order; batches split at GO lines) runs on it. Stored procedures are kept in its __procs table.
' Also registers the tsql_* SQLite functions that TSqlTranslator emits for T-SQL built-ins.
Imports System.Globalization

Friend NotInheritable Class Catalogs
    Private Shared ReadOnly _lock As New Object
    Private Shared _dataDir As String
    Private Shared ReadOnly _scripts As New List(Of String)

    Public Shared Sub Init(dataDir As String, schemaPaths As IEnumerable(Of String))
        _dataDir = dataDir
        Directory.CreateDirectory(dataDir)
        For Each p In schemaPaths
            If Directory.Exists(p) Then
                _scripts.AddRange(Directory.GetFiles(p, "*.sql").OrderBy(Function(f) Path.GetFileName(f), StringComparer.Ordinal))
            ElseIf File.Exists(p) Then
                _scripts.Add(p)
            Else
                Throw New FileNotFoundException("Schema script not found: " & p)
            End If
        Next
        For Each t In GetType(Catalogs).Assembly.GetTypes()
            If t.IsDefined(GetType(SqliteFunctionAttribute), False) Then SqliteFunction.RegisterFunction(t)
        Next
    End Sub

    ''' <summary>Opens a connection to the catalog's SQLite file, creating the catalog from the scripts first if new.</summary>
    Public Shared Function Open(name As String) As SqliteConnection
        If String.IsNullOrEmpty(name) Then name = "master"
        Dim file = Path.Combine(_dataDir, New String(name.Select(Function(c) If(Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "-"c, c, "_"c)).ToArray()).ToLowerInvariant() & ".db")
        SyncLock _lock
            Dim fresh = Not IO.File.Exists(file)
            Dim conn = Connect(file)
            If fresh Then
                Try
                    Using cmd = conn.CreateCommand()
                        cmd.CommandText = "PRAGMA journal_mode=WAL; CREATE TABLE __procs (name TEXT PRIMARY KEY COLLATE NOCASE, body TEXT NOT NULL)"
                        cmd.ExecuteNonQuery()
                    End Using
                    Dim engine As New TSqlEngine(conn, 0, New NullSink)
                    For Each script In _scripts
                        Dim n = 0
                        For Each batch In TSqlLexer.SplitBatches(IO.File.ReadAllText(script))
                            n += 1
                            Try
                                engine.RunBatch(batch)
                            Catch ex As TSqlException
                                Throw New TSqlException(ex.Number, Path.GetFileName(script) & ", batch " & n & ": " & ex.Message)
                            End Try
                        Next
                    Next
                Catch
                    conn.Dispose()
                    IO.File.Delete(file)
                    Throw
                End Try
            End If
            Return conn
        End SyncLock
    End Function

    Private Shared Function Connect(file As String) As SqliteConnection
        Dim conn As New SqliteConnection("Data Source=" & file & ";Version=3;Journal Mode=WAL")
        conn.Open()
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "PRAGMA busy_timeout=25000; PRAGMA foreign_keys=ON"
            cmd.ExecuteNonQuery()
        End Using
        Return conn
    End Function
End Class

''' <summary>T-SQL built-ins for SQLite; a value that does not convert gives NULL.</summary>
Public MustInherit Class TsqlFunction
    Inherits SqliteFunction

    ''' <summary>
    ''' Any exception in Calc becomes NULL here, where SQL Server would mostly raise a conversion
    ''' error instead.
    ''' </summary>
    Public Overrides Function Invoke(args() As Object) As Object
        Try
            Return If(Calc(args), DBNull.Value)
        Catch ex As Exception When Not TypeOf ex Is OutOfMemoryException
            Return DBNull.Value
        End Try
    End Function

    Protected MustOverride Function Calc(a() As Object) As Object

    Protected Shared Function AsDate(v As Object) As DateTime?
        Dim r As DateTime
        If SqlValues.TryParseDate(v, r) Then Return r
        Return Nothing
    End Function

    Protected Shared Function AsText(v As Object) As String
        Return SqlValues.ToText(v)
    End Function

    Protected Shared Function AsLong(v As Object) As Long
        Return Convert.ToInt64(v, CultureInfo.InvariantCulture)
    End Function

    Protected Shared Function AddPart(part As String, n As Long, d As DateTime) As DateTime
        Select Case part.ToUpperInvariant()
            Case "YEAR", "YY", "YYYY" : Return d.AddYears(CInt(n))
            Case "QUARTER", "QQ", "Q" : Return d.AddMonths(CInt(n) * 3)
            Case "MONTH", "MM", "M" : Return d.AddMonths(CInt(n))
            Case "WEEK", "WK", "WW" : Return d.AddDays(n * 7)
            Case "HOUR", "HH" : Return d.AddHours(n)
            Case "MINUTE", "MI", "N" : Return d.AddMinutes(n)
            Case "SECOND", "SS", "S" : Return d.AddSeconds(n)
            Case "MILLISECOND", "MS" : Return d.AddMilliseconds(n)
            Case Else : Return d.AddDays(n)
        End Select
    End Function

    Protected Shared Function Part(name As String, d As DateTime) As Long
        Select Case name.ToUpperInvariant()
            Case "YEAR", "YY", "YYYY" : Return d.Year
            Case "QUARTER", "QQ", "Q" : Return (d.Month + 2) \ 3
            Case "MONTH", "MM", "M" : Return d.Month
            Case "DAYOFYEAR", "DY", "Y" : Return d.DayOfYear
            ' The numbering is fixed with Sunday as 1; SQL Server follows SET DATEFIRST, which
            ' gives the same numbering only at its us_english default of 7.
            Case "WEEKDAY", "DW" : Return CInt(d.DayOfWeek) + 1
            Case "HOUR", "HH" : Return d.Hour
            Case "MINUTE", "MI", "N" : Return d.Minute
            Case "SECOND", "SS", "S" : Return d.Second
            Case "MILLISECOND", "MS" : Return d.Millisecond
            ' WEEK, WK and WW have no case, so they fall through to the day of the month here,
            ' whereas SQL Server returns the week of the year; DATENAME takes the same path.
            Case Else : Return d.Day
        End Select
    End Function
End Class

<SqliteFunction(Name:="tsql_getdate", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class FnGetDate : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        Return SqlValues.FormatDate(DateTime.Now)
    End Function
End Class

<SqliteFunction(Name:="tsql_getutcdate", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class FnGetUtcDate : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        Return SqlValues.FormatDate(DateTime.UtcNow)
    End Function
End Class

''' <summary>Normalises a date value to the stored form (used by the datetime column triggers).</summary>
<SqliteFunction(Name:="tsql_dt", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnDt : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        If Not TypeOf a(0) Is String Then Return a(0)
        Dim d0 = AsDate(a(0))
        Return If(d0.HasValue, SqlValues.FormatDate(d0.Value), a(0))
    End Function
End Class

<SqliteFunction(Name:="tsql_dateadd", Arguments:=3, FuncType:=FunctionType.Scalar)>
Public Class FnDateAdd : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        Dim d0 = AsDate(a(2))
        If Not d0.HasValue OrElse SqlValues.IsNull(a(1)) Then Return Nothing
        Return SqlValues.FormatDate(AddPart(AsText(a(0)), AsLong(a(1)), d0.Value))
    End Function
End Class

<SqliteFunction(Name:="tsql_datediff", Arguments:=3, FuncType:=FunctionType.Scalar)>
Public Class FnDateDiff : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        Dim s0 = AsDate(a(1)), e0 = AsDate(a(2))
        If Not s0.HasValue OrElse Not e0.HasValue Then Return Nothing
        Dim st = s0.Value, en = e0.Value
        Select Case AsText(a(0)).ToUpperInvariant()
            Case "YEAR", "YY", "YYYY" : Return CLng(en.Year - st.Year)
            Case "QUARTER", "QQ", "Q" : Return CLng((en.Year - st.Year) * 4 + (en.Month - 1) \ 3 - (st.Month - 1) \ 3)
            Case "MONTH", "MM", "M" : Return CLng((en.Year - st.Year) * 12 + en.Month - st.Month)
            Case "WEEK", "WK", "WW" : Return CLng(Math.Floor((en.Date.AddDays(-CInt(en.DayOfWeek)) - st.Date.AddDays(-CInt(st.DayOfWeek))).TotalDays / 7))
            Case "HOUR", "HH" : Return CLng(Math.Floor((en - st.Date).TotalHours) - Math.Floor((st - st.Date).TotalHours))
            Case "MINUTE", "MI", "N" : Return CLng(Math.Floor((en - st.Date).TotalMinutes) - Math.Floor((st - st.Date).TotalMinutes))
            Case "SECOND", "SS", "S" : Return CLng(Math.Floor((en - st.Date).TotalSeconds) - Math.Floor((st - st.Date).TotalSeconds))
            Case "MILLISECOND", "MS" : Return CLng((en - st).TotalMilliseconds)
            Case Else : Return CLng((en.Date - st.Date).TotalDays)
        End Select
    End Function
End Class

<SqliteFunction(Name:="tsql_datepart", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnDatePart : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        Dim d0 = AsDate(a(1))
        If Not d0.HasValue Then Return Nothing
        Return Part(AsText(a(0)), d0.Value)
    End Function
End Class

<SqliteFunction(Name:="tsql_datename", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnDateName : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        Dim d0 = AsDate(a(1))
        If Not d0.HasValue Then Return Nothing
        Select Case AsText(a(0)).ToUpperInvariant()
            Case "MONTH", "MM", "M" : Return d0.Value.ToString("MMMM", CultureInfo.InvariantCulture)
            Case "WEEKDAY", "DW" : Return d0.Value.ToString("dddd", CultureInfo.InvariantCulture)
            Case Else : Return Part(AsText(a(0)), d0.Value).ToString(CultureInfo.InvariantCulture)
        End Select
    End Function
End Class

<SqliteFunction(Name:="tsql_len", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnLen : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        If SqlValues.IsNull(a(0)) Then Return Nothing
        Return CLng(AsText(a(0)).TrimEnd(" "c).Length)
    End Function
End Class

<SqliteFunction(Name:="tsql_datalength", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnDataLength : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        If SqlValues.IsNull(a(0)) Then Return Nothing
        If TypeOf a(0) Is Byte() Then Return CLng(CType(a(0), Byte()).Length)
        ' Every text value counts two bytes per character, as nvarchar does; SQL Server gives one
        ' byte per character for varchar under a single-byte collation.
        Return CLng(AsText(a(0)).Length * 2)
    End Function
End Class

<SqliteFunction(Name:="tsql_charindex", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class FnCharIndex : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        If SqlValues.IsNull(a(0)) OrElse SqlValues.IsNull(a(1)) Then Return Nothing
        Dim start = If(a.Length > 2 AndAlso Not SqlValues.IsNull(a(2)), Math.Max(1, CInt(AsLong(a(2)))), 1)
        Dim hay = AsText(a(1))
        If start > hay.Length Then Return 0L
        ' The search is always case-insensitive; SQL Server follows the collation of its inputs,
        ' which is case-insensitive only under such collations.
        Return CLng(hay.IndexOf(AsText(a(0)), start - 1, StringComparison.OrdinalIgnoreCase) + 1)
    End Function
End Class

<SqliteFunction(Name:="tsql_left", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnLeft : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        If SqlValues.IsNull(a(0)) Then Return Nothing
        Dim t = AsText(a(0))
        ' A negative length gives an empty string here; SQL Server raises an invalid length error.
        Return t.Substring(0, CInt(Math.Max(0, Math.Min(t.Length, AsLong(a(1))))))
    End Function
End Class

<SqliteFunction(Name:="tsql_right", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnRight : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        If SqlValues.IsNull(a(0)) Then Return Nothing
        Dim t = AsText(a(0))
        ' As in tsql_left, a negative length gives an empty string rather than SQL Server's
        ' invalid length error.
        Dim k = CInt(Math.Max(0, Math.Min(t.Length, AsLong(a(1)))))
        Return t.Substring(t.Length - k)
    End Function
End Class

<SqliteFunction(Name:="tsql_newid", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class FnNewId : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        Return Guid.NewGuid().ToString().ToUpperInvariant()
    End Function
End Class

<SqliteFunction(Name:="tsql_isnumeric", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnIsNumeric : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        If TypeOf a(0) Is Long OrElse TypeOf a(0) Is Double Then Return 1L
        Dim x As Double
        ' Only text that Double.TryParse accepts counts as numeric, so '$12' or '1,000' gives 0
        ' here, though SQL Server's ISNUMERIC gives 1 for them.
        Return If(TypeOf a(0) Is String AndAlso Double.TryParse(CStr(a(0)), NumberStyles.Float, CultureInfo.InvariantCulture, x), 1L, 0L)
    End Function
End Class

<SqliteFunction(Name:="tsql_replicate", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnReplicate : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        If SqlValues.IsNull(a(0)) Then Return Nothing
        ' A negative count gives an empty string here; SQL Server returns NULL.
        Return String.Concat(Enumerable.Repeat(AsText(a(0)), CInt(Math.Max(0, AsLong(a(1))))))
    End Function
End Class

<SqliteFunction(Name:="tsql_space", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnSpace : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        ' A negative count gives an empty string here; SQL Server returns NULL.
        Return New String(" "c, CInt(Math.Max(0, AsLong(a(0)))))
    End Function
End Class

<SqliteFunction(Name:="tsql_floor", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnFloor : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        If SqlValues.IsNull(a(0)) Then Return Nothing
        If TypeOf a(0) Is Long Then Return a(0)
        Return Math.Floor(Convert.ToDouble(a(0), CultureInfo.InvariantCulture))
    End Function
End Class

<SqliteFunction(Name:="tsql_ceiling", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnCeiling : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        If SqlValues.IsNull(a(0)) Then Return Nothing
        If TypeOf a(0) Is Long Then Return a(0)
        Return Math.Ceiling(Convert.ToDouble(a(0), CultureInfo.InvariantCulture))
    End Function
End Class

''' <summary>CONVERT(type, value[, style]) and CAST(value AS type).</summary>
<SqliteFunction(Name:="tsql_convert", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class FnConvert : Inherits TsqlFunction
    Protected Overrides Function Calc(a() As Object) As Object
        Dim t = TsqlType.Parse(AsText(a(0)))
        Dim v = a(1)
        If SqlValues.IsNull(v) Then Return Nothing
        If t.IsString AndAlso a.Length > 2 AndAlso TypeOf v Is String AndAlso SqlValues.IsCanonicalDate(CStr(v)) Then
            Dim fmt As String
            Select Case AsLong(a(2))
                Case 101 : fmt = "MM/dd/yyyy"
                Case 103 : fmt = "dd/MM/yyyy"
                Case 102 : fmt = "yyyy.MM.dd"
                Case 111 : fmt = "yyyy/MM/dd"
                Case 112 : fmt = "yyyyMMdd"
                Case 108 : fmt = "HH:mm:ss"
                Case 23 : fmt = "yyyy-MM-dd"
                Case 120, 20 : fmt = "yyyy-MM-dd HH:mm:ss"
                Case 126 : fmt = "yyyy-MM-ddTHH:mm:ss.fff"
                Case Else : fmt = SqlValues.DateFormat
            End Select
            v = AsDate(v).Value.ToString(fmt, CultureInfo.InvariantCulture)
        End If
        If t.IsString AndAlso Not AsText(a(0)).Contains("(") Then t.Length = 30
        Return SqlValues.ToSqlite(SqlValues.Coerce(v, t))
    End Function
End Class
