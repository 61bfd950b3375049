' Stands in for Microsoft SQL Server (T-SQL text): splits T-SQL into tokens for the parser and the SQLite translator.

Friend Enum TokKind
    Word        ' keyword or bare identifier (also #temp names)
    Quoted      ' [name] or "name"; Text holds the name
    Str         ' 'text' or N'text'; Text holds the value
    Num         ' numeric literal
    Hex         ' 0x... binary literal; Text holds the hex digits
    Var         ' @name or @@name
    Sym         ' operator or punctuation
End Enum

Friend Class Tok
    Public Kind As TokKind
    Public Text As String
    Public Pos As Integer

    Public Sub New(kind As TokKind, text As String, Optional pos As Integer = -1)
        Me.Kind = kind
        Me.Text = text
        Me.Pos = pos
    End Sub

    ''' <summary>Upper-case text of a bare word, Nothing for any other token.</summary>
    Public ReadOnly Property Up As String
        Get
            If Kind = TokKind.Word Then Return Text.ToUpperInvariant()
            Return Nothing
        End Get
    End Property

    Public Function IsWord(ParamArray words() As String) As Boolean
        If Kind <> TokKind.Word Then Return False
        For Each w In words
            If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    Public Function IsSym(s As String) As Boolean
        Return Kind = TokKind.Sym AndAlso Text = s
    End Function

    ''' <summary>Identifier name of a bare or quoted word.</summary>
    Public ReadOnly Property IsName As Boolean
        Get
            Return Kind = TokKind.Word OrElse Kind = TokKind.Quoted
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class

Friend Module TSqlLexer

    Public Function Tokenize(sql As String) As List(Of Tok)
        Dim toks As New List(Of Tok)
        Dim i = 0, n = sql.Length
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf(0) : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                ' An unclosed block comment simply runs to the end of the text in this stub, while
                ' SQL Server raises error 113 for a missing end comment mark.
                Dim depth = 0
                Do
                    If i + 1 < n AndAlso sql(i) = "/"c AndAlso sql(i + 1) = "*"c Then
                        depth += 1 : i += 2
                    ElseIf i + 1 < n AndAlso sql(i) = "*"c AndAlso sql(i + 1) = "/"c Then
                        depth -= 1 : i += 2
                    Else
                        i += 1
                    End If
                Loop While depth > 0 AndAlso i < n
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                Dim start = i
                If c <> "'"c Then i += 1
                toks.Add(New Tok(TokKind.Str, ReadQuoted(sql, i, "'"c), start))
            ElseIf c = "["c Then
                Dim start = i
                toks.Add(New Tok(TokKind.Quoted, ReadQuoted(sql, i, "]"c), start))
            ElseIf c = """"c Then
                Dim start = i
                ' Double-quoted text always becomes an identifier here, whereas SQL Server reads
                ' it as a string literal when QUOTED_IDENTIFIER is OFF.
                toks.Add(New Tok(TokKind.Quoted, ReadQuoted(sql, i, """"c), start))
            ElseIf c = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                Dim start = i
                i += 2
                While i < n AndAlso Uri.IsHexDigit(sql(i)) : i += 1 : End While
                toks.Add(New Tok(TokKind.Hex, sql.Substring(start + 2, i - start - 2), start))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim start = i
                While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso
                   (Char.IsDigit(sql(i + 1)) OrElse ((sql(i + 1) = "-"c OrElse sql(i + 1) = "+"c) AndAlso i + 2 < n AndAlso Char.IsDigit(sql(i + 2)))) Then
                    i += 2
                    While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                End If
                toks.Add(New Tok(TokKind.Num, sql.Substring(start, i - start), start))
            ElseIf c = "@"c Then
                Dim start = i
                i += 1
                If i < n AndAlso sql(i) = "@"c Then i += 1
                While i < n AndAlso IsNameChar(sql(i)) : i += 1 : End While
                toks.Add(New Tok(TokKind.Var, sql.Substring(start, i - start), start))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim start = i
                While i < n AndAlso IsNameChar(sql(i)) : i += 1 : End While
                toks.Add(New Tok(TokKind.Word, sql.Substring(start, i - start), start))
            Else
                Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                Select Case two
                    ' The compound operators %=, &=, ^= and |= are not in this list, so they come
                    ' out as two symbols, unlike T-SQL, which treats each as one operator.
                    Case "<=", ">=", "<>", "!=", "!<", "!>", "+=", "-=", "*=", "/=", "||"
                        toks.Add(New Tok(TokKind.Sym, two, i))
                        i += 2
                    Case Else
                        toks.Add(New Tok(TokKind.Sym, c.ToString(), i))
                        i += 1
                End Select
            End If
        End While
        Return toks
    End Function

    Private Function IsNameChar(c As Char) As Boolean
        ' Unlike SQL Server, where @ may follow the first character of a regular identifier, this
        ' stub ends the name at @.
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "$"c
    End Function

    ''' <summary>Reads a quoted item starting at the opening quote; a doubled closing quote stands for itself.</summary>
    Private Function ReadQuoted(sql As String, ByRef i As Integer, close As Char) As String
        Dim sb As New StringBuilder
        i += 1
        While i < sql.Length
            If sql(i) = close Then
                If i + 1 < sql.Length AndAlso sql(i + 1) = close Then
                    sb.Append(close)
                    i += 2
                    Continue While
                End If
                i += 1
                Return sb.ToString()
            End If
            sb.Append(sql(i))
            i += 1
        End While
        ' Class is left at the default 16 here, while SQL Server reports error 105 with severity
        ' 15.
        Throw New TSqlException(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
    End Function

    ''' <summary>Splits a script into batches at lines that hold only GO.</summary>
    Public Function SplitBatches(script As String) As List(Of String)
        Dim batches As New List(Of String)
        Dim sb As New StringBuilder
        For Each line In script.Replace(vbCrLf, vbLf).Split(vbLf(0))
            ' A line such as GO 5 is not taken as a separator here, unlike sqlcmd, which accepts a
            ' repeat count after GO.
            If line.Trim().Equals("GO", StringComparison.OrdinalIgnoreCase) Then
                If sb.ToString().Trim().Length > 0 Then batches.Add(sb.ToString())
                sb.Clear()
            Else
                sb.Append(line).Append(vbLf)
            End If
        Next
        If sb.ToString().Trim().Length > 0 Then batches.Add(sb.ToString())
        Return batches
    End Function

End Module

''' <summary>A T-SQL error with the number, class and state that go back to the client.</summary>
Friend Class TSqlException
    Inherits Exception
    Public ReadOnly Number As Integer
    Public ReadOnly [Class] As Byte
    Public ReadOnly State As Byte

    Public Sub New(number As Integer, message As String, Optional cls As Byte = 16, Optional state As Byte = 1)
        MyBase.New(message)
        Me.Number = number
        Me.Class = cls
        Me.State = state
    End Sub
End Class
