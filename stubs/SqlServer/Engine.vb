' Stand-in for SQL Server (TDS on 127.0.0.1, T-SQL subset run on SQLite), used because SQL Server can't be had on these machines.
' Engine: one session per TDS connection (one SqliteConnection), running parsed T-SQL statements and procedures.
Imports System.Globalization
Imports Microsoft.Data.Sqlite

Public Class Var
    Public T As SqlT, Value As Object = DBNull.Value
End Class

Public Class Scope
    Public Vars As New Dictionary(Of String, Var)(StringComparer.OrdinalIgnoreCase), S As Session, Ret As Object
    Public Sub New(s As Session)
        Me.S = s
    End Sub
    Public Function GetVar(name As String) As Var
        Dim v As Var = Nothing
        If Not Vars.TryGetValue(name, v) Then Throw New SqlError(137, "Must declare the scalar variable """ & name & """.")
        Return v
    End Function
End Class

''' <summary>A parameter of an RPC or EXEC call.</summary>
Public Class Arg
    Public Name As String = "", Value As Object = DBNull.Value, T As SqlT, Output As Boolean, TI As TI, Target As String
End Class

Public Class ResultCol
    Public Name As String, T As SqlT, Identity As Boolean, Nullable As Boolean = True
End Class

Public Class Session
    Public Conn As SqliteConnection, Tx As SqliteTransaction, TxDesc As Long, TranCount As Integer
    Public NoCount As Boolean, FmtOnly As Boolean, RowCount As Long, InProc As Boolean
    Public Out As Writer, Current As String = "", CurrentProc As String = ""
    Private Shared DescSeq As Long = &H1000
    Private ReadOnly Prepared As New Dictionary(Of Long, String)

    Public Sub New(cs As String)
        Conn = New SqliteConnection(cs)
        Conn.Open()
        Funcs.Register(Conn)
        Using c = Conn.CreateCommand()
            c.CommandText = "PRAGMA busy_timeout = 5000" : c.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>RESETCONNECTION: session options back to their defaults, an open transaction rolled back.</summary>
    Public Sub Reset(keepTx As Boolean)
        If Not keepTx AndAlso Tx IsNot Nothing Then
            Tx.Rollback() : Tx.Dispose() : Tx = Nothing : TranCount = 0
        End If
        NoCount = False : FmtOnly = False : Prepared.Clear()
    End Sub

    Public Sub RunBatch(text As String)
        Current = text : CurrentProc = ""
        ExecList(Parser.Parse(text), New Scope(Me))
    End Sub

    Public Sub BeginTx()
        Tx = Conn.BeginTransaction(deferred:=True)
        TxDesc = Threading.Interlocked.Increment(DescSeq) : TranCount = 1
        Out?.EnvTran(8, TxDesc)
    End Sub

    Public Sub EndTx(commit As Boolean)
        If Tx Is Nothing Then Throw New SqlError(If(commit, 3902, 3903), "The " & If(commit, "COMMIT", "ROLLBACK") & " TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        If commit Then Tx.Commit() Else Tx.Rollback()
        Tx.Dispose() : Tx = Nothing : TranCount = 0
        Out?.EnvTran(If(commit, 9, 10), TxDesc)
    End Sub

    ''' <summary>Runs statements; True when RETURN was met.</summary>
    Public Function ExecList(list As List(Of Stmt), sc As Scope) As Boolean
        For Each s In list
            If ExecStmt(s, sc) Then Return True
        Next
        Return False
    End Function

    Private Function ExecStmt(s As Stmt, sc As Scope) As Boolean
        Current = s.Src
        Dim ts = s.Toks
        Select Case s.Kind
            Case "block" : Return ExecList(s.Body, sc)
            Case "if"
                If Convert.ToInt64(Eval(ts, sc, True)) = 1 Then Return ExecList(s.Body, sc)
                If s.ElseBody IsNot Nothing Then Return ExecList(s.ElseBody, sc)
            Case "sql" : RunSql(ts, sc)
            Case "declare"
                For Each part In SplitCommas(ts, 0, ts.Count)
                    Dim j = 1, v As New Var
                    If part(j).KW = "AS" Then j += 1
                    v.T = SqlT.Read(part, j)
                    If j < part.Count AndAlso part(j).Is_("=") Then v.Value = v.T.Store(Eval(part.Skip(j + 1).ToList(), sc))
                    sc.Vars(part(0).Text) = v
                Next
            ' SQL Server applies options such as XACT_ABORT and DATEFIRST; here they change
            ' nothing.
            Case "set"
                If ts(0).Kind = TK.Var Then
                    Dim v = sc.GetVar(ts(0).Text)
                    v.Value = v.T.Store(Eval(ts.Skip(2).ToList(), sc)) : RowCount = 1
                ElseIf ts(0).KW = "NOCOUNT" Then
                    NoCount = ts(1).KW = "ON"
                ElseIf ts(0).KW = "FMTONLY" Then
                    FmtOnly = ts(1).KW = "ON"
                End If  ' other SET options are accepted and ignored
            Case "return"
                sc.Ret = If(ts.Count > 0, Eval(ts, sc), 0L)
                Return True
            Case "proc"
                SyncLock Catalog.Lock
                    ' An existing procedure of the same name is replaced silently, whereas SQL
                    ' Server's CREATE PROCEDURE fails when the name is taken; this registration is
                    ' also not undone by ROLLBACK, unlike SQL Server's transactional DDL.
                    Procs(s.Proc.Name) = s.Proc
                End SyncLock
            Case "create" : Create(ts, sc)
            Case "drop"
                Dim i = 1
                If ts(i).KW = "IF" Then i += 2
                For Each part In SplitCommas(ts, i, ts.Count)
                    Dim j = 0, n = ReadName(part, j)
                    If ts(0).KW = "TABLE" OrElse ts(0).KW = "VIEW" Then
                        ' DROP always runs as IF EXISTS, so dropping a missing table, view or
                        ' procedure raises no error, unlike SQL Server without IF EXISTS.
                        Run("DROP " & ts(0).KW & " IF EXISTS " & Q(n))
                        SyncLock Catalog.Lock
                            Tables.Remove(n)
                        End SyncLock
                    Else
                        SyncLock Catalog.Lock
                            Procs.Remove(n)
                        End SyncLock
                    End If
                Next
            Case "exec" : ExecCall(ts, sc)
            Case "tran"
                Select Case ts(0).KW
                    Case "BEGIN"
                        If Tx Is Nothing Then BeginTx() Else TranCount += 1
                    Case "COMMIT"
                        If TranCount <= 1 Then EndTx(True) Else TranCount -= 1
                    Case Else : EndTx(False)
                End Select
            Case "raiserror"
                Dim args = SplitCommas(ts, 1, Close(ts, 0))
                ' Severity, state and format arguments are ignored: every RAISERROR aborts with
                ' error 50000 and the raw message, whereas SQL Server substitutes the arguments
                ' and treats severities of 10 or lower as informational.
                Throw New SqlError(50000, Convert.ToString(Eval(args(0), sc)))
            ' PRINT sends nothing to the client here, unlike SQL Server, which returns the text as
            ' an informational message.
            Case "print", "use"
            Case Else : Throw New SqlError(102, "Incorrect syntax near '" & s.Kind.ToUpperInvariant() & "' (not supported by this stand-in).")
        End Select
        Return False
    End Function

    Private Sub Create(ts As List(Of Tok), sc As Scope)
        Dim i = 0
        While {"UNIQUE", "CLUSTERED", "NONCLUSTERED"}.Contains(ts(i).KW) : i += 1 : End While
        Select Case ts(i).KW
            Case "TABLE"
                For Each ddl In CreateTable(ts.Skip(1).ToList()) : Run(ddl) : Next
            Case "INDEX"
                Dim j = i + 1, name = ReadName(ts, j) : j += 1
                Dim tb = ReadName(ts, j), e = Close(ts, j)
                Dim cols = ts.GetRange(j + 1, e - j - 1).Where(Function(t) t.IsName AndAlso t.KW <> "ASC" AndAlso t.KW <> "DESC").Select(Function(t) Q(t.Text))
                Run("CREATE " & If(ts(0).KW = "UNIQUE", "UNIQUE ", "") & "INDEX " & Q(name) & " ON " & Q(tb) & " (" & String.Join(", ", cols) & ")")
            Case "VIEW"
                Dim j = i + 1, name = ReadName(ts, j)
                Run("CREATE VIEW " & Q(name) & " AS " & Translator.Statement(ts.Skip(j + 1).ToList(), sc).Sql)
            Case Else : Throw New SqlError(102, "CREATE " & ts(i).Text & " is not supported by this stand-in.")
        End Select
    End Sub

    Private Sub Run(sql As String)
        Using c = Conn.CreateCommand()
            c.CommandText = sql : c.Transaction = Tx : c.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Cmd(sql As String, used As IEnumerable(Of String), sc As Scope) As SqliteCommand
        If TraceLevel >= 1 Then Console.Error.WriteLine("sqlite> " & sql)
        Dim c = Conn.CreateCommand()
        c.CommandText = sql : c.Transaction = Tx
        For Each n In used
            c.Parameters.AddWithValue(n.ToLowerInvariant(), If(sc.GetVar(n).Value, DBNull.Value))
        Next
        Return c
    End Function

    ''' <summary>Value of an expression (or 1/0 for a condition).</summary>
    Private Function Eval(ts As List(Of Tok), sc As Scope, Optional cond As Boolean = False) As Object
        Dim used As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Dim e = Translator.Expr(ts, sc, used)
        Using c = Cmd(If(cond, "SELECT CASE WHEN " & e & " THEN 1 ELSE 0 END", "SELECT " & e), used, sc)
            Return If(c.ExecuteScalar(), DBNull.Value)
        End Using
    End Function

    Private Sub RunSql(ts As List(Of Tok), sc As Scope)
        Dim tr = Translator.Statement(ts, sc)
        If FmtOnly AndAlso tr.Kind <> "SELECT" Then Return
        Using c = Cmd(tr.Sql, tr.Used, sc)
            If tr.Kind <> "SELECT" Then
                RowCount = c.ExecuteNonQuery()
                Out?.StmtDone(InProc, If(tr.Kind = "INSERT", &HC3, If(tr.Kind = "UPDATE", &HC5, &HC4)), RowCount, Not NoCount)
                Return
            End If
            Dim cols As New List(Of ResultCol), rows As New List(Of Object())
            Using r = c.ExecuteReader()
                Dim st = r.GetSchemaTable()
                For i = 0 To r.FieldCount - 1
                    Dim n = r.GetName(i), rc As New ResultCol With {.Name = If(n.StartsWith("__e") OrElse n.StartsWith("__a"), "", n)}
                    Dim col = FindTable(st.Rows(i)("BaseTableName").ToString())?.Find(st.Rows(i)("BaseColumnName").ToString())
                    Dim h As SqlT = Nothing
                    If col IsNot Nothing Then
                        rc.T = col.T : rc.Identity = col.Identity : rc.Nullable = col.Nullable
                    ElseIf tr.Hints.TryGetValue(n, h) Then
                        rc.T = h
                    End If
                    cols.Add(rc)
                Next
                While Not FmtOnly AndAlso r.Read()
                    Dim vals(r.FieldCount - 1) As Object
                    r.GetValues(vals)
                    rows.Add(vals)
                End While
            End Using
            RowCount = rows.Count
            If tr.Assign IsNot Nothing Then
                If rows.Count > 0 Then
                    For k = 0 To tr.Assign.Count - 1
                        Dim v = sc.GetVar(tr.Assign(k))
                        v.Value = v.T.Store(rows(rows.Count - 1)(k))
                    Next
                End If
                Return
            End If
            ' Expression columns get a type from the values returned, so an empty result gives int
            ' and a Double in any row gives float, whereas SQL Server types them from the
            ' expression alone.
            For i = 0 To cols.Count - 1   ' columns with no declared type: from the values
                If Not cols(i).Nullable AndAlso rows.Any(Function(row) TypeOf row(i) Is DBNull) Then cols(i).Nullable = True  ' outer joins
                If cols(i).T IsNot Nothing Then Continue For
                Dim s = False, d = False, big = False, longest = 0
                For Each row In rows
                    Dim v = row(i)
                    If TypeOf v Is String OrElse TypeOf v Is Byte() Then s = True : longest = Math.Max(longest, Convert.ToString(v).Length)
                    If TypeOf v Is Double Then d = True
                    If TypeOf v Is Long AndAlso (CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue) Then big = True
                Next
                cols(i).T = If(s, New SqlT("nvarchar", If(longest > 4000, -1, 4000)), New SqlT(If(d, "float", If(big, "bigint", "int"))))
            Next
            Out?.Result(cols, rows)
            Out?.StmtDone(InProc, &HC1, rows.Count, Not NoCount)
        End Using
    End Sub

    ''' <summary>An RPC: sp_executesql (and the prepare family) or a stored procedure by name. Returns the RETURN status.</summary>
    Public Function Rpc(name As String, args As List(Of Arg)) As Integer
        Dim n = name.Replace("[", "").Replace("]", "")
        n = n.Substring(n.LastIndexOf("."c) + 1)
        Select Case n.ToLowerInvariant()
            Case "sp_executesql" : RunText(CStr(args(0).Value), args.Skip(If(args.Count > 1 AndAlso args(1).Name = "", 2, 1)))
            Case "sp_prepexec", "sp_prepare"
                Dim h = Prepared.Count + 1L
                Prepared(h) = CStr(args(2).Value) : args(0).Value = h
                If n.ToLowerInvariant() = "sp_prepexec" Then RunText(Prepared(h), args.Skip(3))
            Case "sp_execute" : RunText(Prepared(Convert.ToInt64(args(0).Value)), args.Skip(1))
            ' No prepared handle is released here, unlike SQL Server's sp_unprepare.
            Case "sp_unprepare"
            Case Else
                Dim p = FindProc(n)
                If p Is Nothing Then Throw New SqlError(2812, "Could not find stored procedure '" & n & "'.")
                Return CallProc(p, args)
        End Select
        Return 0
    End Function

    Private Sub RunText(text As String, args As IEnumerable(Of Arg))
        Dim sc As New Scope(Me), saveNc = NoCount, saveIn = InProc
        For Each a In args
            sc.Vars(a.Name) = New Var With {.T = a.T, .Value = a.T.Store(a.Value)}
        Next
        InProc = True : Current = text
        Try
            ExecList(Parser.Parse(text), sc)
        Finally
            NoCount = saveNc : InProc = saveIn
        End Try
        For Each a In args.Where(Function(x) x.Output)
            a.Value = sc.Vars(a.Name).Value
        Next
    End Sub

    Public Function CallProc(p As Proc, args As List(Of Arg)) As Integer
        Dim sc As New Scope(Me), bound As New Dictionary(Of Arg, ProcParam)
        For Each a In args.Where(Function(x) x.Name <> "")
            If Not p.Params.Any(Function(pp) pp.Name.Equals(a.Name, StringComparison.OrdinalIgnoreCase)) Then Throw New SqlError(8145, a.Name & " is not a parameter for procedure " & p.Name & ".")
        Next
        For k = 0 To p.Params.Count - 1
            Dim pp = p.Params(k)
            Dim a = args.Find(Function(x) x.Name.Equals(pp.Name, StringComparison.OrdinalIgnoreCase))
            If a Is Nothing AndAlso k < args.Count AndAlso args(k).Name = "" Then a = args(k)
            ' A missing parameter with no default gets NULL and extra positional arguments are
            ' ignored; SQL Server raises an error in both cases.
            Dim v = If(a IsNot Nothing, a.Value, If(pp.Def IsNot Nothing, Eval(pp.Def, sc), DBNull.Value))
            sc.Vars(pp.Name) = New Var With {.T = pp.T, .Value = pp.T.Store(v)}
            If a IsNot Nothing Then bound(a) = pp
        Next
        Dim saveNc = NoCount, saveIn = InProc, saveProc = CurrentProc
        InProc = True : CurrentProc = p.Name
        Try
            ExecList(p.Body, sc)
        Finally
            NoCount = saveNc : InProc = saveIn
        End Try
        CurrentProc = saveProc
        For Each kv In bound.Where(Function(b) b.Key.Output)
            kv.Key.Value = sc.Vars(kv.Value.Name).Value
        Next
        Return If(sc.Ret Is Nothing OrElse TypeOf sc.Ret Is DBNull, 0, CInt(SqlT.ToDbl(sc.Ret)))
    End Function

    ''' <summary>EXEC [@rc =] proc [@p =] value [OUTPUT], ...</summary>
    Private Sub ExecCall(ts As List(Of Tok), sc As Scope)
        Dim i = 0, rc As String = Nothing
        If ts(0).Kind = TK.Var AndAlso ts(1).Is_("=") Then rc = ts(0).Text : i = 2
        Dim n = ReadName(ts, i), p = FindProc(n), args As New List(Of Arg)
        If p Is Nothing Then Throw New SqlError(2812, "Could not find stored procedure '" & n & "'.")
        For Each part In SplitCommas(ts, i, ts.Count)
            Dim a As New Arg, j = 0
            If part.Count > 2 AndAlso part(0).Kind = TK.Var AndAlso part(1).Is_("=") Then a.Name = part(0).Text : j = 2
            Dim ex = part.Skip(j).ToList()
            If ex(ex.Count - 1).KW = "OUTPUT" OrElse ex(ex.Count - 1).KW = "OUT" Then
                ex.RemoveAt(ex.Count - 1) : a.Output = True : a.Target = ex(0).Text
            End If
            a.Value = Eval(ex, sc)
            args.Add(a)
        Next
        Dim st = CallProc(p, args)
        For Each a In args.Where(Function(x) x.Target IsNot Nothing)
            Dim v = sc.GetVar(a.Target)
            v.Value = v.T.Store(a.Value)
        Next
        If rc IsNot Nothing Then sc.GetVar(rc).Value = CLng(st)
    End Sub
End Class

''' <summary>T-SQL functions SQLite lacks, registered on every connection.</summary>
Public Module Funcs
    Private Function Nul(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Private Sub F(c As SqliteConnection, name As String, fn As Func(Of Object(), Object), Optional det As Boolean = True)
        c.CreateFunction(Of Object)(name, fn, det)
    End Sub

    Private Function Part(p As Object) As String
        Select Case CStr(p).ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "y"
            Case "quarter", "qq", "q" : Return "q"
            Case "month", "mm", "m" : Return "m"
            Case "dayofyear", "dy", "y" : Return "dy"
            Case "day", "dd", "d" : Return "d"
            Case "week", "wk", "ww" : Return "wk"
            Case "weekday", "dw", "w" : Return "dw"
            Case "hour", "hh" : Return "h"
            Case "minute", "mi", "n" : Return "n"
            Case "second", "ss", "s" : Return "s"
            Case "millisecond", "ms" : Return "ms"
        End Select
        Throw New SqlError(155, "'" & CStr(p) & "' is not a recognized datepart option.")
    End Function

    Private Function DateAdd(p As String, n As Double, d As DateTime) As DateTime
        Select Case p
            Case "y" : Return d.AddYears(CInt(n))
            Case "q" : Return d.AddMonths(CInt(n) * 3)
            Case "m" : Return d.AddMonths(CInt(n))
            Case "wk" : Return d.AddDays(CInt(n) * 7)
            Case "h" : Return d.AddHours(CInt(n))
            Case "n" : Return d.AddMinutes(CInt(n))
            Case "s" : Return d.AddSeconds(CInt(n))
            Case "ms" : Return d.AddMilliseconds(CInt(n))
        End Select
        Return d.AddDays(CInt(n))
    End Function

    Private Function DateDiff(p As String, a As DateTime, b As DateTime) As Long
        Select Case p
            Case "y" : Return b.Year - a.Year
            Case "q" : Return (b.Year * 4 + (b.Month - 1) \ 3) - (a.Year * 4 + (a.Month - 1) \ 3)
            Case "m" : Return (b.Year * 12 + b.Month) - (a.Year * 12 + a.Month)
            Case "wk" : Return ((b.Date - a.Date).Days + CInt(a.DayOfWeek) - CInt(b.DayOfWeek)) \ 7
            Case "h" : Return CLng(Math.Floor((b - Epoch).TotalHours) - Math.Floor((a - Epoch).TotalHours))
            Case "n" : Return CLng(Math.Floor((b - Epoch).TotalMinutes) - Math.Floor((a - Epoch).TotalMinutes))
            Case "s" : Return CLng(Math.Floor((b - Epoch).TotalSeconds) - Math.Floor((a - Epoch).TotalSeconds))
            Case "ms" : Return CLng((b - a).TotalMilliseconds)
        End Select
        Return (b.Date - a.Date).Days
    End Function

    Private ReadOnly Epoch As DateTime = SqlT.Epoch

    Private Function DatePart(p As String, d As DateTime) As Long
        Select Case p
            Case "y" : Return d.Year
            Case "q" : Return (d.Month - 1) \ 3 + 1
            Case "m" : Return d.Month
            Case "dy" : Return d.DayOfYear
            ' Sunday is always 1 whatever DATEFIRST says, matching SQL Server only under its US
            ' English default.
            Case "dw" : Return CInt(d.DayOfWeek) + 1
            Case "h" : Return d.Hour
            Case "n" : Return d.Minute
            Case "s" : Return d.Second
            Case "ms" : Return d.Millisecond
        End Select
        ' week has no case here, so DATEPART(week, d) gives the day of the month, unlike SQL
        ' Server, which gives the week of the year.
        Return d.Day
    End Function

    ''' <summary>ROUND as SQL Server does it: half away from zero, negative lengths, truncation when the third argument is not 0.</summary>
    Private Function Round(a As Object()) As Object
        If Nul(a(0)) OrElse Nul(a(1)) Then Return DBNull.Value
        Dim n = CInt(SqlT.ToDbl(a(1))), trunc = a.Length > 2 AndAlso Not Nul(a(2)) AndAlso SqlT.ToDbl(a(2)) <> 0
        Dim x = SqlT.ToDbl(a(0)), r As Double
        Try
            Dim f = CDec(Math.Pow(10, Math.Abs(n))), d = CDec(x)
            d = If(n >= 0, d * f, d / f)
            d = If(trunc, Math.Truncate(d), Math.Round(d, 0, MidpointRounding.AwayFromZero))
            r = CDbl(If(n >= 0, d / f, d * f))
        Catch ex As OverflowException
            r = x
        End Try
        If TypeOf a(0) Is Long Then Return CLng(r)
        Return r
    End Function

    Public Sub Register(c As SqliteConnection)
        Dim dt = Function(v As Object) SqlT.ToDate(v)
        F(c, "GETDATE", Function(a) SqlT.DateText(DateTime.Now), False)
        F(c, "GETUTCDATE", Function(a) SqlT.DateText(DateTime.UtcNow), False)
        F(c, "NEWID", Function(a) Guid.NewGuid().ToString().ToUpperInvariant(), False)
        F(c, "DATEADD", Function(a) If(Nul(a(1)) OrElse Nul(a(2)), DBNull.Value, CObj(SqlT.DateText(DateAdd(Part(a(0)), SqlT.ToDbl(a(1)), dt(a(2)))))))
        F(c, "DATEDIFF", Function(a) If(Nul(a(1)) OrElse Nul(a(2)), DBNull.Value, CObj(DateDiff(Part(a(0)), dt(a(1)), dt(a(2))))))
        F(c, "DATEPART", Function(a) If(Nul(a(1)), DBNull.Value, CObj(DatePart(Part(a(0)), dt(a(1))))))
        F(c, "YEAR", Function(a) If(Nul(a(0)), DBNull.Value, CObj(CLng(dt(a(0)).Year))))
        F(c, "MONTH", Function(a) If(Nul(a(0)), DBNull.Value, CObj(CLng(dt(a(0)).Month))))
        F(c, "DAY", Function(a) If(Nul(a(0)), DBNull.Value, CObj(CLng(dt(a(0)).Day))))
        F(c, "LEN", Function(a) If(Nul(a(0)), DBNull.Value, CObj(CLng(SqlT.TextOf(a(0)).TrimEnd().Length))))
        F(c, "CHARINDEX", Function(a) If(Nul(a(0)) OrElse Nul(a(1)), DBNull.Value,
            CObj(CLng(SqlT.TextOf(a(1)).IndexOf(SqlT.TextOf(a(0)), Math.Max(0, If(a.Length > 2, CInt(SqlT.ToDbl(a(2))) - 1, 0)), StringComparison.OrdinalIgnoreCase) + 1))))
        F(c, "ROUND", AddressOf Round)
        F(c, "FLOOR", Function(a) If(Nul(a(0)), DBNull.Value, If(TypeOf a(0) Is Long, a(0), CObj(Math.Floor(SqlT.ToDbl(a(0)))))))
        F(c, "CEILING", Function(a) If(Nul(a(0)), DBNull.Value, If(TypeOf a(0) Is Long, a(0), CObj(Math.Ceiling(SqlT.ToDbl(a(0)))))))
        ' A negative count makes the .NET call throw, whereas SQL Server's SPACE and REPLICATE
        ' give NULL.
        F(c, "SPACE", Function(a) If(Nul(a(0)), DBNull.Value, CObj(New String(" "c, CInt(SqlT.ToDbl(a(0)))))))
        F(c, "REPLICATE", Function(a) If(Nul(a(0)) OrElse Nul(a(1)), DBNull.Value, CObj(String.Concat(Enumerable.Repeat(SqlT.TextOf(a(0)), CInt(SqlT.ToDbl(a(1))))))))
        F(c, "__left", Function(a) If(Nul(a(0)) OrElse Nul(a(1)), DBNull.Value, CObj(Left(SqlT.TextOf(a(0)), CInt(SqlT.ToDbl(a(1)))))))
        F(c, "__right", Function(a) If(Nul(a(0)) OrElse Nul(a(1)), DBNull.Value, CObj(Right(SqlT.TextOf(a(0)), CInt(SqlT.ToDbl(a(1)))))))
        ' Any table or procedure found gives 1 and the type argument is ignored, whereas SQL
        ' Server returns each object's own id; views are not in the catalogue, so they give NULL
        ' here.
        F(c, "OBJECT_ID", Function(a) If(FindTable(SqlT.TextOf(a(0)).Replace("dbo.", "")) IsNot Nothing OrElse FindProc(SqlT.TextOf(a(0)).Replace("dbo.", "")) IsNot Nothing, CObj(1L), DBNull.Value), False)
        F(c, "__bit", Function(a) New SqlT("bit").Store(a(0)))
        F(c, "__dt", Function(a)
                         If Nul(a(0)) Then Return DBNull.Value
                         Dim d As DateTime
                         Dim style = If(a.Length > 1 AndAlso Not Nul(a(1)), CInt(SqlT.ToDbl(a(1))), 0)
                         If TypeOf a(0) Is String AndAlso {3, 103, 4, 104, 5, 105}.Contains(style) AndAlso
                            DateTime.TryParseExact(CStr(a(0)).Trim(), {"d/M/yyyy", "d.M.yyyy", "d-M-yyyy", "d/M/yy", "d/M/yyyy HH:mm:ss"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return SqlT.DateText(d)
                         Return SqlT.DateText(SqlT.ToDate(a(0)))
                     End Function)
        F(c, "__str", Function(a)
                          If Nul(a(0)) Then Return DBNull.Value
                          Dim s = SqlT.TextOf(a(0)), n = CInt(SqlT.ToDbl(a(1)))
                          If a.Length > 2 AndAlso TypeOf a(0) Is String AndAlso s.Length >= 10 AndAlso s(4) = "-"c Then
                              Dim fmt = Choose(CInt(SqlT.ToDbl(a(2))))
                              If fmt IsNot Nothing Then s = SqlT.ToDate(s).ToString(fmt, CultureInfo.InvariantCulture)
                          End If
                          Return If(n > 0 AndAlso s.Length > n, s.Substring(0, n), s)
                      End Function)
    End Sub

    ''' <summary>Date format of a CONVERT style.</summary>
    Private Function Choose(style As Integer) As String
        Select Case style
            Case 101 : Return "MM/dd/yyyy"
            Case 103 : Return "dd/MM/yyyy"
            Case 104 : Return "dd.MM.yyyy"
            Case 105 : Return "dd-MM-yyyy"
            Case 111 : Return "yyyy/MM/dd"
            Case 112 : Return "yyyyMMdd"
            Case 108 : Return "HH:mm:ss"
            Case 23 : Return "yyyy-MM-dd"
            Case 120 : Return "yyyy-MM-dd HH:mm:ss"
            ' Style 126 puts a space between date and time, whereas SQL Server puts a T there.
            Case 121, 126 : Return "yyyy-MM-dd HH:mm:ss.fff"
        End Select
        Return Nothing
    End Function
End Module
