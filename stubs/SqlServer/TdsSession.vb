' Stands in for Microsoft SQL Server (TDS endpoint): one client connection on its own thread. Speaks TDS 7.4 as
' System.Data.SqlClient in Mono sends it: PRELOGIN (answers "encryption not supported", so no TLS), LOGIN7 (any
' user and password; Initial Catalog picks the database), SQL batches, RPC (sp_executesql and procedures by name,
' output parameters, return status), transaction manager requests (begin, commit, rollback, savepoints),
' attention, and the pool's reset-connection flag.
Imports System.Net.Sockets
Imports System.Threading

Friend Class TdsSession
    Private Shared _nextSpid As Integer = 50
    Public Shared Verbose As Boolean

    Private ReadOnly _client As TcpClient
    Private ReadOnly _stream As NetworkStream
    Private ReadOnly _spid As Integer
    Private _packetSize As Integer = 4096
    Private _engine As TSqlEngine

    Public Sub New(client As TcpClient)
        _client = client
        _client.NoDelay = True
        _stream = client.GetStream()
        _spid = Interlocked.Increment(_nextSpid)
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim payload = ReadMessage(type, status)
                If payload Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : Send(PreloginReply())
                    Case &H10
                        If Not Login(payload) Then Exit Do
                    Case &H1, &H3, &HE
                        If _engine Is Nothing Then Exit Do
                        Request(type, status, payload)
                    ' An attention is read only after the previous request has been fully
                    ' answered, because each request runs to completion on this thread, so nothing
                    ' is cancelled; SQL Server interrupts the running batch before acknowledging
                    ' with the attention DONE.
                    Case &H6
                        Dim r As New TdsResponse
                        r.WriteDone(&HFD, TdsResponse.DONE_ATTN, 0, 0)
                        Send(r.ToArray())
                    Case Else
                        Dim r As New TdsResponse
                        r.Message(True, 4002, 16, 1, "The incoming tabular data stream (TDS) packet type " & type & " is not supported.", Nothing)
                        r.FinishBatch()
                        Send(r.ToArray())
                End Select
            Loop
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("[" & _spid & "] connection dropped: " & ex.ToString())
        Finally
            If _engine IsNot Nothing Then
                Try
                    _engine.Reset()
                Catch ex As Exception
                End Try
                _engine.Conn.Dispose()
            End If
            _client.Close()
        End Try
    End Sub

    Private Sub Log(text As String)
        If Verbose Then Console.WriteLine("[" & _spid & "] " & If(text.Length > 400, text.Substring(0, 400) & "...", text).Replace(vbLf, " "))
    End Sub

    ' ---- packets ----

    Private Sub ReadExact(buffer As Byte(), count As Integer)
        Dim got = 0
        While got < count
            Dim n = _stream.Read(buffer, got, count - got)
            If n <= 0 Then Throw New EndOfStreamException()
            got += n
        End While
    End Sub

    ''' <summary>Reads packets up to end-of-message; Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim header(7) As Byte
        Dim first = True
        Do
            Try
                ReadExact(header, 8)
            Catch ex As EndOfStreamException
                Return Nothing
            End Try
            If first Then
                type = header(0)
                status = header(1)
                first = False
            End If
            Dim length = (CInt(header(2)) << 8) Or header(3)
            Dim body(length - 9) As Byte
            ReadExact(body, body.Length)
            ms.Write(body, 0, body.Length)
            If (header(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Sub Send(data As Byte())
        Dim chunk = _packetSize - 8
        Dim offset = 0, id = 1
        Do
            Dim n = Math.Min(chunk, data.Length - offset)
            Dim last = offset + n >= data.Length
            Dim packet(n + 7) As Byte
            packet(0) = 4
            packet(1) = CByte(If(last, 1, 0))
            packet(2) = CByte((n + 8) >> 8) : packet(3) = CByte((n + 8) And &HFF)
            packet(4) = CByte(_spid >> 8) : packet(5) = CByte(_spid And &HFF)
            packet(6) = CByte(id And &HFF)
            Buffer.BlockCopy(data, offset, packet, 8, n)
            _stream.Write(packet, 0, packet.Length)
            offset += n
            id += 1
            If last Then Exit Do
        Loop
    End Sub

    ' ---- pre-login and login ----

    Private Shared Function PreloginReply() As Byte()
        ' VERSION 16.0.2000, ENCRYPTION = not supported, INSTOPT = 0, THREADID (empty), MARS = off
        Dim options = {New Byte() {0, 16, 0, 7, 208, 0, 0}, New Byte() {1, 2}, New Byte() {2, 0}, New Byte() {3}, New Byte() {4, 0}}
        Dim ms As New MemoryStream
        Dim offset = options.Length * 5 + 1
        For Each o In options
            ms.WriteByte(o(0))
            ms.WriteByte(CByte(offset >> 8)) : ms.WriteByte(CByte(offset And &HFF))
            ms.WriteByte(0) : ms.WriteByte(CByte(o.Length - 1))
            offset += o.Length - 1
        Next
        ms.WriteByte(&HFF)
        For Each o In options
            ms.Write(o, 1, o.Length - 1)
        Next
        Return ms.ToArray()
    End Function

    Private Shared Function LoginString(p As Byte(), at As Integer) As String
        Dim offset = BitConverter.ToUInt16(p, at)
        Dim count = BitConverter.ToUInt16(p, at + 2)
        If count = 0 OrElse offset + count * 2 > p.Length Then Return ""
        Return Encoding.Unicode.GetString(p, offset, count * 2)
    End Function

    Private Function Login(p As Byte()) As Boolean
        Dim version = BitConverter.ToUInt32(p, 4)
        Dim requested = BitConverter.ToInt32(p, 8)
        Dim database = LoginString(p, 68)
        If database = "" Then database = "master"
        Log(String.Format("login: TDS 0x{0:X8}, packet size {1}, app '{2}', user '{3}', database '{4}'", version, requested, LoginString(p, 48), LoginString(p, 40), database))
        Dim r As New TdsResponse
        Try
            _engine = New TSqlEngine(Catalogs.Open(database), _spid, r)
        Catch ex As Exception
            r.Message(True, 4060, 11, 1, "Cannot open database """ & database & """ requested by the login. The login failed. " & ex.Message, Nothing)
            r.FinishBatch()
            Send(r.ToArray())
            Return False
        End Try
        Dim ackVersion = If(version = &H72090002UI OrElse version = &H730A0003UI OrElse version = &H730B0003UI, version, &H74000004UI)
        r.EnvChange(1, database, "master")
        ' The collation sent here is always this fixed one, while SQL Server sends the collation
        ' of the database in use.
        r.EnvChangeBytes(7, TdsType.DefaultCollation, New Byte() {})
        r.Message(False, 5701, 0, 2, "Changed database context to '" & database & "'.", Nothing)
        r.LoginAck(ackVersion)
        Dim size = If(requested >= 512 AndAlso requested <= 32767, requested, 4096)
        r.EnvChange(4, size.ToString(), "4096")
        r.FinishBatch()
        Send(r.ToArray())
        _packetSize = size
        Return True
    End Function

    ' ---- requests ----

    Private Shared Function BVarChar(r As BinaryReader) As String
        Return Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
    End Function

    Private Sub Request(type As Byte, status As Byte, payload As Byte())
        Dim resp As New TdsResponse
        _engine.Sink = resp
        If (status And &H18) <> 0 Then
            Log("reset connection")
            ' With the skip-transaction bit (0x10) set, this stub does no reset at all, unlike SQL
            ' Server, which still resets the session state and only keeps the open transaction.
            If (status And &H10) = 0 Then _engine.Reset()
            resp.EnvChangeBytes(18, New Byte() {}, New Byte() {})
        End If
        Try
            Dim r As New BinaryReader(New MemoryStream(payload), Encoding.Unicode)
            Dim headers = r.ReadUInt32()
            r.BaseStream.Position = headers
            Select Case type
                Case &H1
                    Dim sql = Encoding.Unicode.GetString(payload, CInt(headers), payload.Length - CInt(headers))
                    Log("batch: " & sql)
                    _engine.RunBatch(sql)
                    resp.FinishBatch()
                Case &H3
                    Rpc(r, payload.Length, resp)
                Case &HE
                    TransactionRequest(r, resp)
                    resp.FinishBatch()
            End Select
        Catch ex As Exception When Not TypeOf ex Is SocketException
            Console.Error.WriteLine("[" & _spid & "] request failed: " & ex.ToString())
            resp = New TdsResponse
            resp.Message(True, 50000, 16, 1, "The SQL Server stand-in could not run the request: " & ex.Message, Nothing)
            resp.FinishBatch()
        End Try
        Send(resp.ToArray())
    End Sub

    Private Class RpcParam
        Public Name As String
        Public Type As TdsType
        Public Arg As ProcArg
    End Class

    Private Sub Rpc(r As BinaryReader, length As Integer, resp As TdsResponse)
        While r.BaseStream.Position < length
            Dim nameLen = r.ReadUInt16()
            Dim name As String
            If nameLen = &HFFFF Then
                Dim id = r.ReadUInt16()
                ' Only ProcID 10 is given its real name; SQL Server also runs the other well-known
                ' ProcIDs such as sp_prepare and sp_execute, which here reach the engine as
                ' "sp_procid" followed by the number.
                name = If(id = 10, "sp_executesql", "sp_procid" & id)
            Else
                name = Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2))
            End If
            r.ReadUInt16()
            Dim params As New List(Of RpcParam)
            Dim failed As TSqlException = Nothing
            Try
                While r.BaseStream.Position < length
                    Dim peek = r.ReadByte()
                    If peek = &H80 OrElse peek = &HFF OrElse peek = &HFE Then Exit While
                    r.BaseStream.Position -= 1
                    Dim p As New RpcParam With {.Name = BVarChar(r)}
                    Dim flags = If(r.BaseStream.Position < r.BaseStream.Length, r.ReadByte(), CByte(0))
                    p.Type = TdsType.Read(r)
                    p.Arg = New ProcArg With {.Name = If(p.Name = "", Nothing, p.Name), .IsOutput = (flags And 1) <> 0, .IsDefault = (flags And 2) <> 0}
                    p.Arg.Value = p.Type.ReadValue(r)
                    params.Add(p)
                End While
            Catch ex As TSqlException
                failed = ex
                r.BaseStream.Position = length
            End Try
            Log("rpc " & name & "(" & String.Join(", ", params.Select(Function(x) x.Name & "=" & If(SqlValues.ToText(x.Arg.Value), "NULL"))) & ")")
            If failed IsNot Nothing Then
                resp.Message(True, failed.Number, failed.Class, failed.State, failed.Message, name)
            Else
                resp.HadError = False
                Dim status = _engine.RunRpc(name, params.Select(Function(x) x.Arg).ToList())
                If Not resp.HadError Then
                    resp.ReturnStatus(status)
                    For i = 0 To params.Count - 1
                        If params(i).Arg.IsOutput Then resp.ReturnValue(i, params(i).Name, OutputType(params(i).Type, params(i).Arg.OutValue), params(i).Arg.OutValue)
                    Next
                End If
            End If
            resp.WriteDone(&HFE, CUShort(If(resp.HadError, TdsResponse.DONE_ERROR, 0) Or If(r.BaseStream.Position < length, TdsResponse.DONE_MORE, 0)), 0, 0)
        End While
    End Sub

    ''' <summary>The client's own parameter type where the writer supports it, else a type that fits the value.</summary>
    Private Shared Function OutputType(t As TdsType, value As Object) As TdsType
        Select Case t.Code
            Case TdsType.INTN, TdsType.BITN, TdsType.MONEYN, TdsType.GUIDTYPE, TdsType.DECIMALN, TdsType.NUMERICN,
                 TdsType.NVARCHAR, TdsType.NCHAR, TdsType.BIGVARCHAR, TdsType.BIGCHAR, TdsType.BIGVARBINARY, TdsType.BIGBINARY
                Return t
            Case TdsType.FLTN, &H3B, &H3E : Return TdsType.Make(TdsType.FLTN, 8)
            Case TdsType.DATETIMN, &H3D, &H3A : Return TdsType.Make(TdsType.DATETIMN, 8)
            Case &H30 : Return TdsType.Make(TdsType.INTN, 1)
            Case &H34 : Return TdsType.Make(TdsType.INTN, 2)
            Case &H38 : Return TdsType.Make(TdsType.INTN, 4)
            Case &H7F : Return TdsType.Make(TdsType.INTN, 8)
            Case &H32 : Return TdsType.Make(TdsType.BITN, 1)
        End Select
        Return TdsType.ForColumn(t.ToTsqlType(), {value})
    End Function

    ''' <summary>Transaction names in transaction manager requests: a byte count, then UCS-2.</summary>
    Private Shared Function TmName(r As BinaryReader) As String
        Return Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte()))
    End Function

    Private Sub TransactionRequest(r As BinaryReader, resp As TdsResponse)
        Dim kind = r.ReadUInt16()
        Try
            Select Case kind
                Case 5
                    r.ReadByte()
                    Dim name = TmName(r)
                    Log("tm begin " & name)
                    _engine.BeginTran(name)
                Case 7, 8
                    Dim name = TmName(r)
                    Dim flags = If(r.BaseStream.Position < r.BaseStream.Length, r.ReadByte(), CByte(0))
                    Log(If(kind = 7, "tm commit ", "tm rollback ") & name)
                    If kind = 7 Then _engine.Commit() Else _engine.Rollback(name)
                    If (flags And 1) <> 0 Then
                        r.ReadByte()
                        _engine.BeginTran(TmName(r))
                    End If
                Case 9
                    Dim name = TmName(r)
                    Log("tm save " & name)
                    _engine.Save(name)
                Case Else
                    ' Enlisting in or propagating distributed transactions always fails here,
                    ' while SQL Server carries these requests out.
                    Throw New TSqlException(8525, "Distributed transactions are not supported by the stand-in.")
            End Select
        Catch ex As TSqlException
            resp.Message(True, ex.Number, ex.Class, ex.State, ex.Message, Nothing)
        Catch ex As SqliteException
            Dim t = TSqlEngine.MapError(ex)
            resp.Message(True, t.Number, t.Class, t.State, t.Message, Nothing)
        End Try
    End Sub
End Class
