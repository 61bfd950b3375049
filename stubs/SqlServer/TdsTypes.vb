' Stands in for Microsoft SQL Server (TDS data types): reads the TYPE_INFO and values that SqlClient sends with RPC
' parameters, and writes column metadata, row values and output parameters in TDS 7.2+ form.
Imports System.Globalization

Friend Module SqlValues
    Public ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss.fff"
    Private ReadOnly DateFormats() As String = {DateFormat, "yyyy-MM-ddTHH:mm:ss.fff", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss",
        "yyyy-MM-dd HH:mm", "yyyy-MM-ddTHH:mm", "yyyy-MM-dd", "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF",
        "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "MM/dd/yyyy", "MM/dd/yyyy HH:mm:ss"}
    Private ReadOnly CanonicalDate As New RegularExpressions.Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$")

    Public Function FormatDate(d As DateTime) As String
        Return d.ToString(DateFormat, Inv)
    End Function

    Public Function IsCanonicalDate(s As String) As Boolean
        Return s IsNot Nothing AndAlso s.Length = 23 AndAlso CanonicalDate.IsMatch(s)
    End Function

    Public Function TryParseDate(v As Object, ByRef d As DateTime) As Boolean
        If TypeOf v Is DateTime Then
            d = CDate(v)
            Return True
        End If
        Dim s = TryCast(v, String)
        If s Is Nothing Then Return False
        s = s.Trim()
        Return DateTime.TryParseExact(s, DateFormats, Inv, DateTimeStyles.None, d) OrElse
               DateTime.TryParse(s, Inv, DateTimeStyles.None, d)
    End Function

    Public Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    ''' <summary>A value as SQLite stores it: Long, Double, String (dates in DateFormat), Byte() or DBNull.</summary>
    Public Function ToSqlite(v As Object) As Object
        If IsNull(v) Then Return DBNull.Value
        Select Case True
            Case TypeOf v Is Boolean : Return If(CBool(v), 1L, 0L)
            Case TypeOf v Is Byte, TypeOf v Is Short, TypeOf v Is Integer, TypeOf v Is Long, TypeOf v Is SByte, TypeOf v Is UShort, TypeOf v Is UInteger
                Return Convert.ToInt64(v)
            Case TypeOf v Is Single, TypeOf v Is Double, TypeOf v Is Decimal : Return Convert.ToDouble(v, Inv)
            Case TypeOf v Is DateTime : Return FormatDate(CDate(v))
            Case TypeOf v Is String, TypeOf v Is Byte() : Return v
            Case Else : Return Convert.ToString(v, Inv)
        End Select
    End Function

    Public Function ToText(v As Object) As String
        If IsNull(v) Then Return Nothing
        Select Case True
            Case TypeOf v Is DateTime : Return FormatDate(CDate(v))
            Case TypeOf v Is Boolean : Return If(CBool(v), "1", "0")
            Case TypeOf v Is Byte() : Return "0x" & BitConverter.ToString(CType(v, Byte())).Replace("-", "")
            Case TypeOf v Is Double : Return CDbl(v).ToString("R", Inv)
            Case Else : Return Convert.ToString(v, Inv)
        End Select
    End Function

    ''' <summary>Converts a value to a T-SQL type the way an assignment to a variable of that type does.</summary>
    Public Function Coerce(v As Object, t As TsqlType) As Object
        If IsNull(v) Then Return DBNull.Value
        If t Is Nothing Then Return ToSqlite(v)
        Try
            If t.Name = "BIT" Then
                If TypeOf v Is String Then
                    Dim s = CStr(v).Trim()
                    If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                    If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0L
                End If
                Return If(Convert.ToDouble(ToSqlite(v), Inv) <> 0, 1L, 0L)
            End If
            If t.IsInteger Then
                If TypeOf v Is String Then Return Long.Parse(CStr(v).Trim(), NumberStyles.Integer, Inv)
                ' Every integer type yields a Long with no check against the declared width, so
                ' 300 assigned to TINYINT passes here where SQL Server raises an arithmetic
                ' overflow; only values beyond the Long range give 8115.
                Return Convert.ToInt64(Math.Truncate(Convert.ToDecimal(ToSqlite(v), Inv)))
            End If
            If t.IsNumeric Then
                Dim d = Convert.ToDecimal(If(TypeOf v Is String, Decimal.Parse(CStr(v).Trim(), NumberStyles.Float, Inv), v), Inv)
                If t.Name = "FLOAT" OrElse t.Name = "REAL" Then Return CDbl(d)
                ' Precision is not checked, so a value with more integer digits than the declared
                ' precision is kept, where SQL Server raises an arithmetic overflow error.
                Return Math.Round(d, t.Scale, MidpointRounding.AwayFromZero)
            End If
            If t.IsDate Then
                Dim d As DateTime
                If TryParseDate(v, d) Then Return FormatDate(If(t.Name = "DATE", d.Date, d))
                Throw New TSqlException(241, "Conversion failed when converting date and/or time from character string.")
            End If
            If t.IsBinary Then
                If TypeOf v Is Byte() Then Return v
                If TypeOf v Is String Then Return Encoding.Unicode.GetBytes(CStr(v))
                ' A number becomes eight bytes in the platform's byte order, whereas SQL Server
                ' converts an integer to big-endian bytes of the source type's width, for example
                ' INT 1 to 0x00000001.
                Return BitConverter.GetBytes(Convert.ToInt64(ToSqlite(v)))
            End If
            If t.IsString Then
                Dim s = ToText(v)
                If t.Length > 0 AndAlso t.Length < s.Length AndAlso t.Name <> "UNIQUEIDENTIFIER" Then s = s.Substring(0, t.Length)
                Return s
            End If
        Catch ex As FormatException
            Throw New TSqlException(245, "Conversion failed when converting the value '" & ToText(v) & "' to data type " & t.Name.ToLowerInvariant() & ".")
        Catch ex As OverflowException
            Throw New TSqlException(8115, "Arithmetic overflow error converting expression to data type " & t.Name.ToLowerInvariant() & ".")
        End Try
        Return ToSqlite(v)
    End Function
End Module

''' <summary>One TDS type: token byte, length, precision/scale and collation.</summary>
Friend Class TdsType
    Public Code As Byte
    Public MaxLen As Integer
    Public Precision As Byte
    Public Scale As Byte
    Public Collation As Byte() = DefaultCollation
    Public Shared ReadOnly DefaultCollation As Byte() = {&H9, &H4, &HD0, &H0, &H34}   ' SQL_Latin1_General_CP1_CI_AS
    Public Const PLP As Integer = &HFFFF

    Public Const INTN As Byte = &H26, BITN As Byte = &H68, FLTN As Byte = &H6D, MONEYN As Byte = &H6E, DATETIMN As Byte = &H6F
    Public Const DECIMALN As Byte = &H6A, NUMERICN As Byte = &H6C, GUIDTYPE As Byte = &H24
    Public Const NVARCHAR As Byte = &HE7, NCHAR As Byte = &HEF, BIGVARCHAR As Byte = &HA7, BIGCHAR As Byte = &HAF
    Public Const BIGVARBINARY As Byte = &HA5, BIGBINARY As Byte = &HAD
    Public Const DATEN As Byte = &H28, TIMEN As Byte = &H29, DATETIME2N As Byte = &H2A, DATETIMEOFFSETN As Byte = &H2B
    Public Const TEXTTYPE As Byte = &H23, NTEXTTYPE As Byte = &H63, IMAGETYPE As Byte = &H22, XMLTYPE As Byte = &HF1

    Public Shared Function Make(code As Byte, len As Integer, Optional prec As Byte = 0, Optional scale As Byte = 0) As TdsType
        Return New TdsType With {.Code = code, .MaxLen = len, .Precision = prec, .Scale = scale}
    End Function

    ''' <summary>Type for a T-SQL declared type (SQLite column declaration or variable type); Nothing when unknown.</summary>
    Public Shared Function ForDeclared(t As TsqlType) As TdsType
        If t Is Nothing Then Return Nothing
        Select Case t.Name
            Case "INT", "INTEGER" : Return Make(INTN, 4)
            Case "BIGINT" : Return Make(INTN, 8)
            Case "SMALLINT" : Return Make(INTN, 2)
            Case "TINYINT" : Return Make(INTN, 1)
            Case "BIT", "BOOLEAN" : Return Make(BITN, 1)
            Case "FLOAT", "REAL", "DOUBLE" : Return Make(FLTN, 8)
            ' MONEY and SMALLMONEY columns are described to the client as DECIMAL, not as the
            ' money type SQL Server reports.
            Case "DECIMAL", "NUMERIC", "MONEY", "SMALLMONEY"
                Return Make(DECIMALN, 17, CByte(Math.Min(38, Math.Max(1, t.Length))), CByte(Math.Min(38, t.Scale)))
        End Select
        ' Every date type is reported as DATETIME, DATE included, which SQL Server reports with
        ' its own date type to TDS 7.3 and later clients.
        If t.IsDate Then Return Make(DATETIMN, 8)
        ' Character columns are always described as Unicode NVARCHAR, whatever their declared
        ' character type, where SQL Server sends single-byte types for VARCHAR and CHAR.
        If t.IsString Then
            Return Make(NVARCHAR, If(t.Length > 0 AndAlso t.Length <= 4000, t.Length * 2, If(t.Length > 4000, PLP, 8000)))
        End If
        If t.IsBinary Then Return Make(BIGVARBINARY, If(t.Length > 0 AndAlso t.Length <= 8000, t.Length, If(t.Length > 8000, PLP, 8000)))
        Return Nothing
    End Function

    ''' <summary>Type of a result column: the declared type when known, otherwise inferred from the values.</summary>
    Public Shared Function ForColumn(decl As TsqlType, values As IEnumerable(Of Object)) As TdsType
        Dim t = ForDeclared(decl)
        Dim nonNull = values.Where(Function(v) Not IsNull(v)).ToList()
        If t Is Nothing Then
            If nonNull.Count = 0 Then Return Make(INTN, 4)
            If nonNull.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte) Then
                Return Make(INTN, If(nonNull.All(Function(v) Convert.ToInt64(v) >= Integer.MinValue AndAlso Convert.ToInt64(v) <= Integer.MaxValue), 4, 8))
            End If
            If nonNull.All(Function(v) TypeOf v Is Boolean) Then Return Make(BITN, 1)
            If nonNull.All(Function(v) TypeOf v Is Decimal) Then Return Make(DECIMALN, 17, 38, CByte(nonNull.Max(Function(v) (Decimal.GetBits(CDec(v))(3) >> 16) And &HFF)))
            If nonNull.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal) Then Return Make(FLTN, 8)
            If nonNull.All(Function(v) TypeOf v Is DateTime OrElse (TypeOf v Is String AndAlso IsCanonicalDate(CStr(v)))) Then Return Make(DATETIMN, 8)
            If nonNull.All(Function(v) TypeOf v Is Byte()) Then t = Make(BIGVARBINARY, 8000) Else t = Make(NVARCHAR, 8000)
        End If
        If t.Code = INTN AndAlso t.MaxLen = 4 AndAlso nonNull.Any(Function(v) TypeOf v Is Long AndAlso (CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue)) Then t.MaxLen = 8
        If t.Code = NVARCHAR AndAlso t.MaxLen <> PLP Then
            Dim longest = nonNull.Select(Function(v) ToText(v).Length).DefaultIfEmpty(0).Max() * 2
            If longest > 8000 Then t.MaxLen = PLP Else t.MaxLen = Math.Max(t.MaxLen, longest)
        End If
        If t.Code = BIGVARBINARY AndAlso t.MaxLen <> PLP Then
            Dim longest = nonNull.Select(Function(v) If(TypeOf v Is Byte(), CType(v, Byte()).Length, 8000)).DefaultIfEmpty(0).Max()
            If longest > 8000 Then t.MaxLen = PLP Else t.MaxLen = Math.Max(t.MaxLen, longest)
        End If
        Return t
    End Function

    Public ReadOnly Property IsCharType As Boolean
        Get
            Return Code = NVARCHAR OrElse Code = NCHAR OrElse Code = BIGVARCHAR OrElse Code = BIGCHAR OrElse Code = TEXTTYPE OrElse Code = NTEXTTYPE
        End Get
    End Property

    ''' <summary>The T-SQL type a parameter of this TDS type has.</summary>
    Public Function ToTsqlType() As TsqlType
        Dim name As String
        Select Case Code
            Case INTN, &H30, &H34, &H38, &H7F
                name = If(MaxLen = 8 OrElse Code = &H7F, "BIGINT", "INT")
            Case BITN, &H32 : name = "BIT"
            Case FLTN, &H3B, &H3E : name = "FLOAT"
            Case DECIMALN, NUMERICN : Return New TsqlType With {.Name = "DECIMAL", .Length = Precision, .Scale = Scale}
            Case MONEYN, &H3C, &H7A : Return New TsqlType With {.Name = "MONEY", .Length = 19, .Scale = 4}
            ' DATETIME2 and DATETIMEOFFSET parameters are narrowed to DATETIME: digits past
            ' milliseconds are lost, and the offset is folded into the time and dropped, where SQL
            ' Server keeps both.
            Case DATETIMN, &H3D, &H3A, DATETIME2N, DATETIMEOFFSETN : name = "DATETIME"
            Case DATEN : name = "DATE"
            Case BIGVARBINARY, BIGBINARY, IMAGETYPE
                Return New TsqlType With {.Name = "VARBINARY", .Length = If(MaxLen = PLP, Integer.MaxValue, MaxLen)}
            Case NVARCHAR, NCHAR, NTEXTTYPE, XMLTYPE
                Return New TsqlType With {.Name = "NVARCHAR", .Length = If(MaxLen = PLP OrElse MaxLen <= 0, Integer.MaxValue, MaxLen \ 2)}
            Case BIGVARCHAR, BIGCHAR, TEXTTYPE
                Return New TsqlType With {.Name = "VARCHAR", .Length = If(MaxLen = PLP OrElse MaxLen <= 0, Integer.MaxValue, MaxLen)}
            Case GUIDTYPE : name = "UNIQUEIDENTIFIER"
            ' TIME parameters and other codes not listed here become NVARCHAR, while SQL Server
            ' keeps the time type.
            Case Else : name = "NVARCHAR"
        End Select
        Return New TsqlType With {.Name = name}
    End Function

    ' ---- reading what the client sends ----

    Public Shared Function Read(r As BinaryReader) As TdsType
        Dim t As New TdsType With {.Code = r.ReadByte()}
        Select Case t.Code
            Case &H1F : t.MaxLen = 0
            Case &H30, &H32 : t.MaxLen = 1
            Case &H34 : t.MaxLen = 2
            Case &H38, &H3B, &H3A, &H7A : t.MaxLen = 4
            Case &H7F, &H3E, &H3D, &H3C : t.MaxLen = 8
            Case INTN, BITN, FLTN, MONEYN, DATETIMN, GUIDTYPE
                t.MaxLen = r.ReadByte()
            Case DECIMALN, NUMERICN
                t.MaxLen = r.ReadByte()
                t.Precision = r.ReadByte()
                t.Scale = r.ReadByte()
            Case DATEN : t.MaxLen = 3
            Case TIMEN, DATETIME2N, DATETIMEOFFSETN : t.Scale = r.ReadByte()
            Case NVARCHAR, NCHAR, BIGVARCHAR, BIGCHAR
                t.MaxLen = r.ReadUInt16()
                t.Collation = r.ReadBytes(5)
            Case BIGVARBINARY, BIGBINARY
                t.MaxLen = r.ReadUInt16()
            Case TEXTTYPE, NTEXTTYPE, IMAGETYPE
                t.MaxLen = r.ReadInt32()
                If t.Code <> IMAGETYPE Then t.Collation = r.ReadBytes(5)
            Case XMLTYPE
                t.MaxLen = PLP
                If r.ReadByte() <> 0 Then
                    r.ReadBytes(r.ReadByte() * 2)
                    r.ReadBytes(r.ReadByte() * 2)
                    r.ReadBytes(r.ReadUInt16() * 2)
                End If
            Case Else
                Throw New TSqlException(8009, "The stand-in does not support the TDS data type 0x" & t.Code.ToString("X2") & ".")
        End Select
        Return t
    End Function

    Private Function CharEncoding() As Encoding
        If Code = NVARCHAR OrElse Code = NCHAR OrElse Code = NTEXTTYPE OrElse Code = XMLTYPE Then Return Encoding.Unicode
        Try
            ' Non-Unicode text is always read and written with code page 1252, or Latin-1 where
            ' that is unavailable, ignoring the collation bytes that SQL Server uses to choose the
            ' code page.
            Return Encoding.GetEncoding(1252)
        Catch ex As Exception
            Return Encoding.GetEncoding(28591)
        End Try
    End Function

    Private Shared Function ReadPlp(r As BinaryReader) As Byte()
        Dim total = r.ReadUInt64()
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim chunk = r.ReadUInt32()
            If chunk = 0 Then Exit Do
            ms.Write(r.ReadBytes(CInt(chunk)), 0, CInt(chunk))
        Loop
        Return ms.ToArray()
    End Function

    Private Shared Function ReadScaledTime(r As BinaryReader, len As Integer, scale As Integer) As TimeSpan
        Dim b = r.ReadBytes(len)
        Dim v As Long = 0
        For k = len - 1 To 0 Step -1 : v = (v << 8) Or b(k) : Next
        Return TimeSpan.FromTicks(v * CLng(Math.Pow(10, 7 - scale)))
    End Function

    Private Shared Function ReadDate3(r As BinaryReader) As DateTime
        Dim b = r.ReadBytes(3)
        Return New DateTime(1, 1, 1).AddDays(b(0) Or (b(1) << 8) Or (b(2) << 16))
    End Function

    ''' <summary>Reads one value of this type; Nothing-free: DBNull for NULL.</summary>
    Public Function ReadValue(r As BinaryReader) As Object
        Select Case Code
            Case &H1F : Return DBNull.Value
            Case &H30 : Return CLng(r.ReadByte())
            Case &H32 : Return CLng(r.ReadByte())
            Case &H34 : Return CLng(r.ReadInt16())
            Case &H38 : Return CLng(r.ReadInt32())
            Case &H7F : Return r.ReadInt64()
            Case &H3B : Return CDbl(r.ReadSingle())
            Case &H3E : Return r.ReadDouble()
            Case &H3D : Return ReadDateTime(r, 8)
            Case &H3A : Return ReadDateTime(r, 4)
            Case &H3C : Return ReadMoney(r, 8)
            Case &H7A : Return ReadMoney(r, 4)
            Case INTN, BITN, FLTN, MONEYN, DATETIMN, GUIDTYPE
                Dim len = r.ReadByte()
                If len = 0 Then Return DBNull.Value
                Select Case Code
                    Case INTN
                        Select Case len
                            Case 1 : Return CLng(r.ReadByte())
                            Case 2 : Return CLng(r.ReadInt16())
                            Case 4 : Return CLng(r.ReadInt32())
                            Case Else : Return r.ReadInt64()
                        End Select
                    Case BITN : Return CLng(r.ReadByte())
                    Case FLTN : Return If(len = 4, CDbl(r.ReadSingle()), r.ReadDouble())
                    Case MONEYN : Return ReadMoney(r, len)
                    Case DATETIMN : Return ReadDateTime(r, len)
                    Case Else : Return New Guid(r.ReadBytes(16)).ToString().ToUpperInvariant()
                End Select
            Case DECIMALN, NUMERICN
                Dim len = r.ReadByte()
                If len = 0 Then Return DBNull.Value
                Dim positive = r.ReadByte() = 1
                Dim mag = r.ReadBytes(len - 1)
                Dim bits(3) As Integer
                For k = 0 To Math.Min(mag.Length, 12) - 1
                    bits(k \ 4) = bits(k \ 4) Or (CInt(mag(k)) << (8 * (k Mod 4)))
                Next
                Return New Decimal(bits(0), bits(1), bits(2), Not positive, Scale)
            Case DATEN
                If r.ReadByte() = 0 Then Return DBNull.Value
                Return FormatDate(ReadDate3(r))
            Case TIMEN
                Dim len = r.ReadByte()
                If len = 0 Then Return DBNull.Value
                Return ReadScaledTime(r, len, Scale).ToString()
            Case DATETIME2N, DATETIMEOFFSETN
                Dim len = r.ReadByte()
                If len = 0 Then Return DBNull.Value
                Dim tlen = len - 3 - If(Code = DATETIMEOFFSETN, 2, 0)
                Dim time = ReadScaledTime(r, tlen, Scale)
                Dim d = ReadDate3(r) + time
                If Code = DATETIMEOFFSETN Then d = d.AddMinutes(r.ReadInt16())
                Return FormatDate(d)
            Case NVARCHAR, NCHAR, BIGVARCHAR, BIGCHAR, BIGVARBINARY, BIGBINARY, XMLTYPE
                Dim data As Byte()
                If MaxLen = PLP Then
                    data = ReadPlp(r)
                Else
                    Dim len = r.ReadUInt16()
                    data = If(len = &HFFFF, Nothing, r.ReadBytes(len))
                End If
                If data Is Nothing Then Return DBNull.Value
                If Code = BIGVARBINARY OrElse Code = BIGBINARY Then Return data
                Return CharEncoding().GetString(data)
            Case TEXTTYPE, NTEXTTYPE, IMAGETYPE
                Dim len = r.ReadInt32()
                If len = -1 Then Return DBNull.Value
                Dim data = r.ReadBytes(len)
                If Code = IMAGETYPE Then Return data
                Return CharEncoding().GetString(data)
        End Select
        Throw New TSqlException(8009, "Unsupported TDS data type.")
    End Function

    Private Shared ReadOnly Epoch As New DateTime(1900, 1, 1)

    Private Shared Function ReadDateTime(r As BinaryReader, len As Integer) As String
        If len = 4 Then Return FormatDate(Epoch.AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16()))
        Dim days = r.ReadInt32()
        Dim ticks = r.ReadUInt32()
        Return FormatDate(Epoch.AddDays(days).AddMilliseconds(Math.Round(ticks * 10.0 / 3.0)))
    End Function

    Private Shared Function ReadMoney(r As BinaryReader, len As Integer) As Decimal
        If len = 4 Then Return r.ReadInt32() / 10000D
        Dim hi As Long = r.ReadInt32()
        Dim lo As Long = r.ReadUInt32()
        Return ((hi << 32) Or lo) / 10000D
    End Function

    ' ---- writing ----

    Public Sub WriteInfo(w As BinaryWriter)
        w.Write(Code)
        Select Case Code
            Case INTN, BITN, FLTN, MONEYN, DATETIMN, GUIDTYPE : w.Write(CByte(MaxLen))
            Case DECIMALN, NUMERICN
                w.Write(CByte(17)) : w.Write(Precision) : w.Write(Scale)
            Case NVARCHAR, NCHAR, BIGVARCHAR, BIGCHAR
                w.Write(CUShort(MaxLen)) : w.Write(Collation)
            Case BIGVARBINARY, BIGBINARY : w.Write(CUShort(MaxLen))
            Case Else : Throw New InvalidOperationException("type " & Code)
        End Select
    End Sub

    ''' <summary>Writes a value; a value that does not convert goes as NULL.</summary>
    Public Sub WriteValue(w As BinaryWriter, v As Object)
        ' SQL Server reports a conversion error in the cases this stub sends as NULL.
        Dim data As Object = Nothing
        Try
            If Not IsNull(v) Then data = ToWire(v)
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            data = Nothing
        End Try
        Select Case Code
            Case INTN, BITN, FLTN, MONEYN, DATETIMN, GUIDTYPE
                If data Is Nothing Then
                    w.Write(CByte(0))
                    Return
                End If
                w.Write(CByte(MaxLen))
                Select Case Code
                    Case INTN
                        Dim l = CLng(data)
                        Select Case MaxLen
                            Case 1 : w.Write(CByte(l And &HFF))
                            Case 2 : w.Write(CShort(l))
                            Case 4 : w.Write(CInt(l))
                            Case Else : w.Write(l)
                        End Select
                    Case BITN : w.Write(CByte(If(CLng(data) <> 0, 1, 0)))
                    Case FLTN : w.Write(CDbl(data))
                    Case MONEYN
                        Dim l = CLng(Math.Round(CDec(data) * 10000D))
                        If MaxLen = 4 Then
                            w.Write(CInt(l))
                        Else
                            w.Write(CInt(l >> 32)) : w.Write(CUInt(l And &HFFFFFFFFL))
                        End If
                    Case DATETIMN
                        Dim d = CDate(data)
                        Dim days = CInt((d.Date - Epoch).TotalDays)
                        Dim ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                        If ticks >= 25920000L Then days += 1 : ticks = 0
                        w.Write(days) : w.Write(CUInt(ticks))
                    Case GUIDTYPE : w.Write(New Guid(CStr(data)).ToByteArray())
                End Select
            Case DECIMALN, NUMERICN
                If data Is Nothing Then
                    w.Write(CByte(0))
                    Return
                End If
                Dim d = Math.Round(CDec(data), Scale, MidpointRounding.AwayFromZero)
                w.Write(CByte(17))
                w.Write(CByte(If(d < 0, 0, 1)))
                Dim scaled = Math.Abs(d) * CDec(Math.Pow(10, Scale))
                Dim bits = Decimal.GetBits(Decimal.Truncate(scaled))
                w.Write(bits(0)) : w.Write(bits(1)) : w.Write(bits(2)) : w.Write(0)
            Case NVARCHAR, NCHAR, BIGVARCHAR, BIGCHAR, BIGVARBINARY, BIGBINARY
                Dim bytes As Byte() = Nothing
                If data IsNot Nothing Then
                    bytes = If(TypeOf data Is Byte(), CType(data, Byte()), CharEncoding().GetBytes(CStr(data)))
                End If
                If MaxLen = PLP Then
                    If bytes Is Nothing Then
                        w.Write(&HFFFFFFFFFFFFFFFFUL)
                    Else
                        w.Write(CULng(bytes.Length))
                        If bytes.Length > 0 Then w.Write(bytes.Length) : w.Write(bytes)
                        w.Write(0)
                    End If
                ElseIf bytes Is Nothing Then
                    w.Write(CUShort(&HFFFF))
                Else
                    If bytes.Length > MaxLen Then ReDim Preserve bytes(MaxLen - 1)
                    w.Write(CUShort(bytes.Length)) : w.Write(bytes)
                End If
        End Select
    End Sub

    ''' <summary>Converts a stored value to the .NET form the writer uses for this type.</summary>
    Private Function ToWire(v As Object) As Object
        Select Case Code
            Case INTN, BITN
                If TypeOf v Is String Then Return Long.Parse(CStr(v).Trim(), Inv)
                If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
                Return System.Convert.ToInt64(v, Inv)
            Case FLTN
                If TypeOf v Is String Then Return Double.Parse(CStr(v), Inv)
                Return System.Convert.ToDouble(v, Inv)
            Case DECIMALN, NUMERICN, MONEYN
                If TypeOf v Is String Then Return Decimal.Parse(CStr(v), NumberStyles.Float, Inv)
                Return System.Convert.ToDecimal(v, Inv)
            Case DATETIMN
                Dim d As DateTime
                If TryParseDate(v, d) Then Return d
                Return Nothing
            Case BIGVARBINARY, BIGBINARY
                If TypeOf v Is Byte() Then Return v
                Return Encoding.Unicode.GetBytes(ToText(v))
            Case Else
                Return ToText(v)
        End Select
    End Function
End Class
