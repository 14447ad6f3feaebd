' Stand-in for SQL Server (TDS on 127.0.0.1, T-SQL subset run on SQLite), used because SQL Server can't be had on these machines.
' Usage: SqlServer <port> <script.sql> [<script.sql> ...]  (port 0 = any free port)
' Loads the scripts (split at GO lines) into a fresh SQLite database in a new temp directory, then serves TDS on 127.0.0.1.
' SQLSERVER_STANDIN_TRACE=1 prints each SQLite statement on stderr, =2 also each reply in hex.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Threading

Module Program
    Public ReadOnly TraceLevel As Integer = CInt(Val(Environment.GetEnvironmentVariable("SQLSERVER_STANDIN_TRACE")))

    Function Main(args As String()) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: SqlServer <port> <script.sql> [<script.sql> ...]")
            Return 2
        End If
        ' Directories left by stand-ins that were killed outright (their pid is gone) are removed first.
        For Each old In Directory.GetDirectories(Path.GetTempPath(), "sqlserver-stand-in-*")
            Try
                Dim stat = "/proc/" & System.IO.File.ReadAllText(Path.Combine(old, "pid")).Trim() & "/stat"
                If Not System.IO.File.Exists(stat) OrElse System.IO.File.ReadAllText(stat).Contains(") Z ") Then Directory.Delete(old, True)
            Catch
            End Try
        Next
        Dim dir = Path.Combine(Path.GetTempPath(), "sqlserver-stand-in-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        System.IO.File.WriteAllText(Path.Combine(dir, "pid"), Environment.ProcessId.ToString())
        Dim cleanup = Sub()
                          Try
                              Directory.Delete(dir, True)
                          Catch
                          End Try
                      End Sub
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() cleanup()
        Dim onTerm = PosixSignalRegistration.Create(PosixSignal.SIGTERM, Sub(c) cleanup())
        Dim onInt = PosixSignalRegistration.Create(PosixSignal.SIGINT, Sub(c) cleanup())
        Dim cs = "Data Source=" & Path.Combine(dir, "db.sqlite") & ";Pooling=False;Default Timeout=5"
        Dim loader As New Session(cs)
        Using c = loader.Conn.CreateCommand()
            c.CommandText = "PRAGMA journal_mode = WAL" : c.ExecuteNonQuery()
        End Using
        For Each file In args.Skip(1)
            For Each batch In Regex.Split(System.IO.File.ReadAllText(file), "^[ \t]*GO[ \t]*\r?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                If batch.Trim() = "" Then Continue For
                Try
                    loader.RunBatch(batch)
                Catch ex As Exception
                    Console.Error.WriteLine(file & ": error in statement:" & vbLf & loader.Current.Trim() & vbLf & ex.Message)
                    Return 1
                End Try
            Next
        Next
        loader.Conn.Dispose()
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("listening 127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
        Console.Out.Flush()
        Do
            Dim client = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim t As New Thread(Sub() Tds.Serve(client, cs)) With {.IsBackground = True}
            t.Start()
        Loop
    End Function
End Module
