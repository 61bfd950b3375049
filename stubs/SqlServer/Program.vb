' Stands in for Microsoft SQL Server: a TDS listener on 127.0.0.1 that System.Data.SqlClient (Mono) connects to and
' that runs the T-SQL it receives on SQLite (Mono.Data.Sqlite), one thread per connection.
'   mono SqlServerStandIn.exe [--port 14330] [--schema <file or folder>]... [--data <folder>] [--verbose]
' --schema: scripts run on every catalog the first time a login names it (a folder: its *.sql files in name order).
' --data: folder of the catalog files (kept between runs); default: a new temporary folder per run.
' Prints one ready line, then serves until the process is stopped.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program

    Function Main(args As String()) As Integer
        Dim port = 14330
        Dim dataDir As String = Nothing
        Dim schemas As New List(Of String)
        Dim i = 0
        While i < args.Length
            Select Case args(i)
                Case "--port" : i += 1 : port = Integer.Parse(args(i))
                Case "--schema" : i += 1 : schemas.Add(args(i))
                Case "--data" : i += 1 : dataDir = args(i)
                Case "--verbose" : TdsSession.Verbose = True
                Case Else
                    Console.Error.WriteLine("usage: SqlServerStandIn.exe [--port n] [--schema file|folder]... [--data folder] [--verbose]")
                    Return 2
            End Select
            i += 1
        End While
        If dataDir Is Nothing Then dataDir = Path.Combine(Path.GetTempPath(), "calnenix-sql-" & Process.GetCurrentProcess().Id)
        Try
            Catalogs.Init(dataDir, schemas)
            Catalogs.Open("master").Dispose()
        Catch ex As Exception
            Console.Error.WriteLine("SQL Server stand-in: schema failed: " & ex.Message)
            Return 1
        End Try
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port & " (data in " & dataDir & ")")
        Console.Out.Flush()
        Do
            Dim session As New TdsSession(listener.AcceptTcpClient())
            Dim t As New Thread(AddressOf session.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Function

End Module
