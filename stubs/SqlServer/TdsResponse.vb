' Stands in for Microsoft SQL Server (TDS response tokens): collects the token stream of one reply (COLMETADATA, ROW,
' DONE/DONEINPROC/DONEPROC, ERROR/INFO, ENVCHANGE, RETURNSTATUS, RETURNVALUE, LOGINACK) for TdsSession to send.

''' <summary>A result column as the engine hands it on: its name and the declared T-SQL type when SQLite knows it.</summary>
Friend Class ResultColumn
    Public Name As String
    Public Declared As TsqlType
End Class

''' <summary>What the T-SQL engine reports while it runs a batch.</summary>
Friend Interface IResultSink
    Sub ResultSet(cols As List(Of ResultColumn), rows As List(Of Object()))
    Sub Done(inProc As Boolean, curCmd As UShort, count As Long, isError As Boolean)
    Sub Message(isError As Boolean, number As Integer, cls As Byte, state As Byte, text As String, proc As String)
    Sub Transaction(kind As Byte, descriptor As Long)
End Interface

''' <summary>Sink that drops everything (schema scripts).</summary>
Friend Class NullSink
    Implements IResultSink
    Public Sub ResultSet(cols As List(Of ResultColumn), rows As List(Of Object())) Implements IResultSink.ResultSet
    End Sub
    Public Sub Done(inProc As Boolean, curCmd As UShort, count As Long, isError As Boolean) Implements IResultSink.Done
    End Sub
    Public Sub Message(isError As Boolean, number As Integer, cls As Byte, state As Byte, text As String, proc As String) Implements IResultSink.Message
        If isError Then Throw New TSqlException(number, text, cls, state)
    End Sub
    Public Sub Transaction(kind As Byte, descriptor As Long) Implements IResultSink.Transaction
    End Sub
End Class

Friend Class TdsResponse
    Implements IResultSink

    Public Const DONE_MORE As UShort = &H1, DONE_ERROR As UShort = &H2, DONE_COUNT As UShort = &H10, DONE_ATTN As UShort = &H20
    Public Const CMD_SELECT As UShort = &HC1, CMD_INSERT As UShort = &HC3, CMD_DELETE As UShort = &HC4, CMD_UPDATE As UShort = &HC5

    Private ReadOnly _ms As New MemoryStream
    Private ReadOnly _w As BinaryWriter
    Private _lastDone As Long = -1
    Public HadError As Boolean

    Public Sub New()
        _w = New BinaryWriter(_ms, Encoding.Unicode)
    End Sub

    Public Function ToArray() As Byte()
        Return _ms.ToArray()
    End Function

    Private Sub BVarChar(s As String)
        s = If(s, "")
        If s.Length > 255 Then s = s.Substring(0, 255)
        _w.Write(CByte(s.Length))
        _w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub USVarChar(s As String)
        s = If(s, "")
        _w.Write(CUShort(s.Length))
        _w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>Writes a token whose body is prefixed by a USHORT length.</summary>
    Private Sub Sized(token As Byte, body As Action)
        _w.Write(token)
        Dim at = _ms.Position
        _w.Write(CUShort(0))
        body()
        Dim [end] = _ms.Position
        _ms.Position = at
        _w.Write(CUShort([end] - at - 2))
        _ms.Position = [end]
    End Sub

    Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        Sized(&HE3, Sub()
                        _w.Write(type)
                        BVarChar(newValue)
                        BVarChar(oldValue)
                    End Sub)
    End Sub

    Public Sub EnvChangeBytes(type As Byte, newValue As Byte(), oldValue As Byte())
        Sized(&HE3, Sub()
                        _w.Write(type)
                        _w.Write(CByte(newValue.Length)) : _w.Write(newValue)
                        _w.Write(CByte(oldValue.Length)) : _w.Write(oldValue)
                    End Sub)
    End Sub

    Public Sub LoginAck(tdsVersion As UInteger)
        Sized(&HAD, Sub()
                        _w.Write(CByte(1))
                        _w.Write(CByte(tdsVersion >> 24)) : _w.Write(CByte((tdsVersion >> 16) And &HFF))
                        _w.Write(CByte((tdsVersion >> 8) And &HFF)) : _w.Write(CByte(tdsVersion And &HFF))
                        BVarChar("Microsoft SQL Server")
                        ' The four version bytes are fixed in this stub, whereas SQL Server's
                        ' LOGINACK reports the program version of the server actually answering.
                        _w.Write(New Byte() {16, 0, 0, 1})
                    End Sub)
    End Sub

    Public Sub Message(isError As Boolean, number As Integer, cls As Byte, state As Byte, text As String, proc As String) Implements IResultSink.Message
        If isError Then HadError = True
        Sized(If(isError, CByte(&HAA), CByte(&HAB)), Sub()
                                                         _w.Write(number)
                                                         _w.Write(state)
                                                         _w.Write(cls)
                                                         USVarChar(text)
                                                         ' The server name is a fixed string in this stub,
                                                         ' whereas SQL Server puts its own server name in
                                                         ' ERROR and INFO tokens.
                                                         BVarChar("CALNENIX-SQL")
                                                         BVarChar(proc)
                                                         ' The line number is always 1 in this stub, whereas
                                                         ' SQL Server reports the line of the batch or
                                                         ' procedure that raised the message.
                                                         _w.Write(1)
                                                     End Sub)
    End Sub

    Public Sub Done(inProc As Boolean, curCmd As UShort, count As Long, isError As Boolean) Implements IResultSink.Done
        WriteDone(If(inProc, CByte(&HFF), CByte(&HFD)), DONE_MORE Or If(count >= 0, DONE_COUNT, 0US) Or If(isError, DONE_ERROR, 0US), curCmd, Math.Max(0, count))
    End Sub

    Public Sub WriteDone(token As Byte, status As UShort, curCmd As UShort, count As Long)
        _w.Write(token)
        _lastDone = If(token = &HFD, _ms.Position, -1)
        _w.Write(status)
        _w.Write(curCmd)
        _w.Write(count)
    End Sub

    ''' <summary>Ends a SQL batch reply: the last DONE loses its MORE bit, or a final DONE is added.</summary>
    Public Sub FinishBatch()
        If _lastDone >= 0 AndAlso _lastDone + 12 = _ms.Length Then
            _ms.Position = _lastDone
            Dim status = CUShort(_ms.ReadByte() Or (_ms.ReadByte() << 8))
            _ms.Position = _lastDone
            _w.Write(CUShort((status And Not DONE_MORE) Or If(HadError, DONE_ERROR, 0US)))
            _ms.Position = _ms.Length
        Else
            WriteDone(&HFD, If(HadError, DONE_ERROR, 0US), 0, 0)
        End If
    End Sub

    Public Sub FinishProc()
        WriteDone(&HFE, If(HadError, DONE_ERROR, 0US), 0, 0)
    End Sub

    Public Sub ReturnStatus(value As Integer)
        _w.Write(CByte(&H79))
        _w.Write(value)
    End Sub

    Public Sub ReturnValue(ordinal As Integer, name As String, type As TdsType, value As Object)
        _w.Write(CByte(&HAC))
        _w.Write(CUShort(ordinal))
        BVarChar(name)
        _w.Write(CByte(1))
        _w.Write(0)
        _w.Write(CUShort(1))
        type.WriteInfo(_w)
        type.WriteValue(_w, value)
    End Sub

    Public Sub Transaction(kind As Byte, descriptor As Long) Implements IResultSink.Transaction
        Dim d = BitConverter.GetBytes(descriptor)
        If kind = 8 Then EnvChangeBytes(kind, d, New Byte() {}) Else EnvChangeBytes(kind, New Byte() {}, d)
    End Sub

    Public Sub ResultSet(cols As List(Of ResultColumn), rows As List(Of Object())) Implements IResultSink.ResultSet
        Dim types As New List(Of TdsType)
        For c = 0 To cols.Count - 1
            Dim ci = c
            types.Add(TdsType.ForColumn(cols(c).Declared, rows.Select(Function(r) r(ci))))
        Next
        _w.Write(CByte(&H81))
        _w.Write(CUShort(cols.Count))
        For c = 0 To cols.Count - 1
            _w.Write(0)
            _w.Write(CUShort(1))
            types(c).WriteInfo(_w)
            BVarChar(cols(c).Name)
        Next
        For Each r In rows
            _w.Write(CByte(&HD1))
            For c = 0 To cols.Count - 1
                types(c).WriteValue(_w, r(c))
            Next
        Next
    End Sub
End Class
