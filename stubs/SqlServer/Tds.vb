' Stand-in for SQL Server (TDS on 127.0.0.1, T-SQL subset run on SQLite), used because SQL Server can't be had on these machines.
' TDS 7.4: packets, PRELOGIN/LOGIN7, SQL batch, RPC, transaction manager and attention requests, and the reply tokens.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>TYPE_INFO of a TDS value: Type byte, MaxLen (-1 = PLP), precision and scale; Raw as the client sent it.</summary>
Public Class TI
    Public Type As Byte, MaxLen As Integer, Prec As Byte, Scale As Byte, Raw As Byte(), Fixed As Boolean

    ''' <summary>TYPE_INFO for a result column. NOT NULL columns get the fixed-length types, as SQL Server sends them (the client relies on it).</summary>
    Public Shared Function FromT(t As SqlT, Optional nullable As Boolean = True) As TI
        Dim k = Array.IndexOf({"int", "smallint", "tinyint", "bigint", "bit", "float", "money", "datetime"}, t.Kind)
        If Not nullable AndAlso k >= 0 Then Return New TI With {.Type = {&H38, &H34, &H30, &H7F, &H32, &H3E, &H3C, &H3D}(k), .MaxLen = {4, 2, 1, 8, 1, 8, 8, 8}(k), .Fixed = True}
        Select Case t.Kind
            Case "int" : Return New TI With {.Type = &H26, .MaxLen = 4}
            Case "smallint" : Return New TI With {.Type = &H26, .MaxLen = 2}
            Case "tinyint" : Return New TI With {.Type = &H26, .MaxLen = 1}
            Case "bigint" : Return New TI With {.Type = &H26, .MaxLen = 8}
            Case "bit" : Return New TI With {.Type = &H68, .MaxLen = 1}
            Case "float" : Return New TI With {.Type = &H6D, .MaxLen = 8}
            Case "money" : Return New TI With {.Type = &H6E, .MaxLen = 8}
            Case "decimal" : Return New TI With {.Type = &H6A, .MaxLen = 17, .Prec = CByte(t.Prec), .Scale = CByte(t.Scale)}
            Case "datetime" : Return New TI With {.Type = &H6F, .MaxLen = 8}
        End Select
        ' Any kind not listed above is described to the client as nvarchar, or nvarchar(max) above
        ' 4000 characters, where SQL Server would send the column's own type.
        Return New TI With {.Type = &HE7, .MaxLen = If(t.Len < 0 OrElse t.Len > 4000, -1, Math.Max(1, t.Len) * 2)}
    End Function

    Public Function ToT() As SqlT
        Select Case Type
            Case &H26, &H30, &H34, &H38, &H7F
                Return New SqlT(If(MaxLen = 1, "tinyint", If(MaxLen = 2, "smallint", If(MaxLen = 8, "bigint", "int"))))
            Case &H68, &H32 : Return New SqlT("bit")
            Case &H6D, &H3B, &H3E : Return New SqlT("float")
            Case &H6E, &H3C, &H7A : Return New SqlT("money", , 19, 4)
            Case &H6A, &H6C : Return New SqlT("decimal", , Prec, Scale)
            Case &H6F, &H3D, &H3A, &H28, &H2A, &H2B : Return New SqlT("datetime")
            Case &HE7, &HEF : Return New SqlT("nvarchar", If(MaxLen < 0, -1, MaxLen \ 2))
            Case &HA7, &HAF : Return New SqlT("nvarchar", MaxLen)
        End Select
        Return New SqlT("nvarchar", -1)
    End Function
End Class

''' <summary>Builds one reply (a token stream) in memory.</summary>
Public Class Writer
    Public Buf As New MemoryStream()
    Private lastDone As Long = -1
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub B(x As Integer)
        Buf.WriteByte(CByte(x And &HFF))
    End Sub
    Public Sub U16(x As Integer)
        B(x) : B(x >> 8)
    End Sub
    Public Sub U32(x As Long)
        Bytes(BitConverter.GetBytes(CUInt(x And &HFFFFFFFFL)))
    End Sub
    Public Sub U64(x As Long)
        Bytes(BitConverter.GetBytes(x))
    End Sub
    Public Sub Bytes(b As Byte())
        Buf.Write(b, 0, b.Length)
    End Sub
    Public Sub BStr(s As String)
        B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub UStr(s As String)
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>DONE / DONEPROC / DONEINPROC, always with MORE (Finish clears it on the last one).</summary>
    Public Sub Done(tok As Integer, status As Integer, cmd As Integer, count As Long)
        lastDone = Buf.Length
        B(tok) : U16(status Or 1) : U16(cmd) : U64(count)
    End Sub

    Public Sub StmtDone(inProc As Boolean, cmd As Integer, count As Long, counted As Boolean)
        Done(If(inProc, &HFF, &HFD), If(counted, &H10, 0), cmd, count)
    End Sub

    Public Sub Finish()
        Dim raw = Buf.GetBuffer()
        If lastDone >= 0 AndAlso lastDone = Buf.Length - 13 AndAlso raw(CInt(lastDone)) <> &HFF Then
            raw(CInt(lastDone) + 1) = CByte(raw(CInt(lastDone) + 1) And &HFE)
        Else
            B(&HFD) : U16(0) : U16(0) : U64(0)
        End If
    End Sub

    Public Sub EnvTran(type As Integer, desc As Long)
        B(&HE3) : U16(11) : B(type)
        If type = 8 Then
            B(8) : U64(desc) : B(0)
        Else
            B(0) : B(8) : U64(desc)
        End If
    End Sub

    Public Sub Env(type As Integer, nv As String, ov As String)
        B(&HE3) : U16(3 + 2 * (nv.Length + ov.Length)) : B(type) : BStr(nv) : BStr(ov)
    End Sub

    Public Sub Err(number As Integer, msg As String, proc As String, cls As Integer)
        Dim body As New Writer()
        ' State and line number are always 1 and the server name is empty, whereas SQL Server
        ' reports the line within the batch where the error arose.
        body.U32(number) : body.B(1) : body.B(cls) : body.UStr(msg) : body.BStr("") : body.BStr(proc) : body.U32(1)
        B(&HAA) : U16(CInt(body.Buf.Length)) : Bytes(body.Buf.ToArray())
    End Sub

    Public Sub TypeInfo(t As TI)
        If t.Raw IsNot Nothing Then Bytes(t.Raw) : Return
        B(t.Type)
        If t.Fixed Then Return
        Select Case t.Type
            Case &H6A : B(t.MaxLen) : B(t.Prec) : B(t.Scale)
            Case &HE7 : U16(If(t.MaxLen < 0, &HFFFF, t.MaxLen)) : Bytes(Collation)
            Case Else : B(t.MaxLen)
        End Select
    End Sub

    Public Sub Result(cols As List(Of ResultCol), rows As List(Of Object()))
        Dim tis = cols.Select(Function(c) TI.FromT(c.T, c.Nullable)).ToArray()
        B(&H81) : U16(cols.Count)
        For i = 0 To cols.Count - 1
            U32(0)
            U16(If(cols(i).Nullable, 1, 0) Or If(cols(i).Identity, &H10, 8))
            TypeInfo(tis(i)) : BStr(cols(i).Name)
        Next
        For Each row In rows
            B(&HD1)
            For i = 0 To cols.Count - 1
                Value(tis(i), cols(i).T.Store(row(i)))
            Next
        Next
    End Sub

    Public Sub ReturnValue(ordinal As Integer, a As Arg)
        B(&HAC) : U16(ordinal) : BStr(a.Name) : B(1) : U32(0) : U16(1)
        TypeInfo(a.TI) : Value(a.TI, a.TI.ToT().Store(a.Value))
    End Sub

    ''' <summary>A value in the form its TYPE_INFO asks for.</summary>
    Public Sub Value(t As TI, v As Object)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case t.Type
            Case &HE7, &HEF, &HA7, &HAF
                Dim data = If(isNull, Nothing, If(t.Type >= &HE7, Encoding.Unicode, Encoding.Latin1).GetBytes(SqlT.TextOf(v)))
                If t.MaxLen < 0 Then
                    If isNull Then U64(-1) : Return
                    U64(data.Length)
                    If data.Length > 0 Then U32(data.Length) : Bytes(data)
                    U32(0)
                Else
                    If isNull Then U16(&HFFFF) : Return
                    U16(data.Length) : Bytes(data)
                End If
                Return
        End Select
        If isNull Then B(0) : Return
        Dim ty = t.Type, n = t.MaxLen
        If t.Fixed Then   ' fixed-length types carry no length byte; encode them as their nullable twins
            ty = {&H26, &H26, &H26, &H26, &H68, &H6D, &H6E, &H6F, &H6D, &H6E, &H6F}(Array.IndexOf(New Byte() {&H38, &H34, &H30, &H7F, &H32, &H3E, &H3C, &H3D, &H3B, &H7A, &H3A}, ty))
        ElseIf ty = &H28 Then
            n = 3
        ElseIf ty = &H2A Then
            n = If(t.Scale <= 2, 3, If(t.Scale <= 4, 4, 5)) + 3
        End If
        If Not t.Fixed Then B(n)
        Select Case ty
            Case &H26 : Bytes(BitConverter.GetBytes(Convert.ToInt64(v)).Take(n).ToArray())
            Case &H68 : B(If(SqlT.ToDbl(v) <> 0, 1, 0))
            Case &H6D : Bytes(If(n = 4, BitConverter.GetBytes(CSng(SqlT.ToDbl(v))), BitConverter.GetBytes(SqlT.ToDbl(v))))
            Case &H6E
                Dim m = CLng(Math.Round(CDec(SqlT.ToDbl(v)) * 10000D))
                If n = 4 Then U32(m) Else U32(m >> 32) : U32(m)
            Case &H6F
                Dim d = SqlT.ToDate(v), days = (d.Date - SqlT.Epoch).Days
                If n = 4 Then
                    U16(days) : U16(CInt(Math.Round((d - d.Date).TotalMinutes)))
                Else
                    Dim ticks = CLng(Math.Round((d - d.Date).Ticks / 10000.0 * 0.3))
                    If ticks >= 25920000 Then days += 1 : ticks = 0
                    U32(days) : U32(ticks)
                End If
            Case &H6A, &H6C
                Dim dv = Math.Round(If(TypeOf v Is Decimal, CDec(v), CDec(SqlT.ToDbl(v))), t.Scale, MidpointRounding.AwayFromZero)
                Dim mb = BigInteger.Abs(New BigInteger(dv * CDec(Math.Pow(10, t.Scale)))).ToByteArray()
                B(If(dv < 0, 0, 1))
                For k = 0 To n - 2
                    B(If(k < mb.Length, mb(k), 0))
                Next
            Case &H28 : Bytes(BitConverter.GetBytes((SqlT.ToDate(v).Date - DateTime.MinValue).Days).Take(3).ToArray())
            Case &H2A
                Dim d = SqlT.ToDate(v)
                Bytes(BitConverter.GetBytes(CLng((d - d.Date).Ticks / Math.Pow(10, 7 - t.Scale))).Take(n - 3).ToArray())
                Bytes(BitConverter.GetBytes((d.Date - DateTime.MinValue).Days).Take(3).ToArray())
            Case &H24 : Bytes(Guid.Parse(SqlT.TextOf(v)).ToByteArray())
        End Select
    End Sub
End Class

Public Module Tds
    Private Class Msg
        Public Type As Byte, Status As Byte, Data As Byte()
    End Class

    Private Function ReadFully(s As Stream, n As Integer) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim k = s.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    ''' <summary>One request, reassembled from its packets (the reset flag comes from the first).</summary>
    Private Function ReadMsg(s As Stream) As Msg
        Dim m As Msg = Nothing, data As New MemoryStream()
        Do
            Dim h = ReadFully(s, 8)
            If h Is Nothing Then Return Nothing
            Dim len = h(2) * 256 + h(3)
            Dim body = If(len > 8, ReadFully(s, len - 8), Array.Empty(Of Byte)())
            If body Is Nothing Then Return Nothing
            If m Is Nothing Then m = New Msg With {.Type = h(0), .Status = h(1)}
            data.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        m.Data = data.ToArray()
        Return m
    End Function

    Private Sub Send(s As Stream, payload As Byte(), size As Integer)
        If TraceLevel >= 2 Then Console.Error.WriteLine("reply " & Convert.ToHexString(payload))
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(size - 8, payload.Length - pos), last = pos + n >= payload.Length
            ' Every reply carries the same fixed SPID in its header, while SQL Server gives each
            ' connection its own.
            Dim h As Byte() = {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 51, CByte(id And &HFF), 0}
            s.Write(h, 0, 8) : s.Write(payload, pos, n)
            pos += n : id += 1
            If last Then Exit Do
        Loop
        s.Flush()
    End Sub

    Private Function U16(b As Byte(), p As Integer) As Integer
        Return b(p) Or (CInt(b(p + 1)) << 8)
    End Function

    Private Function Str(b As Byte(), p As Integer, chars As Integer) As String
        Return Encoding.Unicode.GetString(b, p, chars * 2)
    End Function

    ''' <summary>Serves one client connection until it closes.</summary>
    Public Sub Serve(client As TcpClient, cs As String)
        Dim s As Session = Nothing, size = 4096
        Try
            Using client
                Dim ns = client.GetStream()
                Do
                    Dim m = ReadMsg(ns)
                    If m Is Nothing Then Exit Do
                    Dim w As New Writer()
                    Select Case m.Type
                        Case &H12   ' PRELOGIN: version, encryption not supported, no MARS
                            w.Bytes({0, 0, &H1A, 0, 6, 1, 0, &H20, 0, 1, 2, 0, &H21, 0, 1, 3, 0, &H22, 0, 0, 4, 0, &H22, 0, 1, &HFF, &HF, 0, 7, &HD0, 0, 0, 2, 0, 0})
                            Send(ns, w.Buf.ToArray(), size) : Continue Do
                        Case &H10
                            size = Math.Max(512, Math.Min(32767, CInt(BitConverter.ToUInt32(m.Data, 8))))
                            ' Apart from the packet size, only the database name is read from
                            ' LOGIN7; user name and password are never checked, so any login
                            ' succeeds, and a database SQL Server would refuse is simply reported
                            ' back as the current one.
                            Dim db = Str(m.Data, U16(m.Data, 68), U16(m.Data, 70))
                            s = New Session(cs)
                            w.Env(1, If(db = "", "master", db), "master")
                            w.Bytes({&HE3, 8, 0, 7, 5, 9, 4, &HD0, 0, &H34, 0})
                            Dim ack As New Writer()
                            ack.B(1) : ack.Bytes({&H74, 0, 0, 4}) : ack.BStr("Microsoft SQL Server") : ack.Bytes({&HF, 0, 7, &HD0})
                            w.B(&HAD) : w.U16(CInt(ack.Buf.Length)) : w.Bytes(ack.Buf.ToArray())
                            w.Env(4, size.ToString(), "4096")
                            w.Done(&HFD, 0, 0, 0)
                        Case &H6 : w.Done(&HFD, &H20, 0, 0)
                        Case Else : Request(s, m, w)
                    End Select
                    w.Finish()
                    Send(ns, w.Buf.ToArray(), size)
                Loop
            End Using
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine("connection: " & ex.ToString())
        Finally
            If s IsNot Nothing Then
                If s.Tx IsNot Nothing Then s.Tx.Dispose()
                s.Conn.Dispose()
            End If
        End Try
    End Sub

    Private Sub Request(s As Session, m As Msg, w As Writer)
        s.Out = w : s.CurrentProc = ""
        If (m.Status And &H8) <> 0 Then s.Reset(False)
        If (m.Status And &H10) <> 0 Then s.Reset(True)
        Dim d = m.Data, p = CInt(BitConverter.ToUInt32(d, 0))   ' skip ALL_HEADERS
        Try
            Select Case m.Type
                Case &H1 : s.RunBatch(Encoding.Unicode.GetString(d, p, d.Length - p))
                Case &HE
                    Select Case U16(d, p)
                        Case 5 : s.BeginTx()
                        Case 7 : s.EndTx(True)
                        Case 8 : s.EndTx(False)
                        ' Only begin, commit and rollback are handled here; other transaction
                        ' manager requests that SQL Server accepts, such as save points, end the
                        ' request with error 50000.
                        Case Else : Throw New SqlError(50000, "Transaction request not supported by this stand-in.")
                    End Select
                    w.Done(&HFD, 0, 0, 0)
                Case &H3
                    While p < d.Length
                        Dim name As String, nl = U16(d, p)
                        p += 2
                        If nl = &HFFFF Then
                            Dim id = U16(d, p)
                            name = If(id = 10, "sp_executesql", If(id = 13, "sp_prepexec", If(id = 12, "sp_execute", If(id = 11, "sp_prepare", If(id = 15, "sp_unprepare", "proc" & id)))))
                            p += 2
                        Else
                            name = Str(d, p, nl) : p += nl * 2
                        End If
                        p += 2   ' option flags
                        Dim args As New List(Of Arg)
                        While p < d.Length AndAlso d(p) <> &HFF AndAlso d(p) <> &HFE
                            Dim a As New Arg With {.Name = Str(d, p + 1, d(p))}
                            p += 1 + d(p) * 2
                            a.Output = (d(p) And 1) <> 0 : p += 1
                            a.TI = ReadTI(d, p) : a.T = a.TI.ToT() : a.Value = ReadValue(d, p, a.TI)
                            args.Add(a)
                        End While
                        Dim st = s.Rpc(name, args)
                        w.B(&H79) : w.U32(st)
                        For k = 0 To args.Count - 1
                            If args(k).Output Then w.ReturnValue(k, args(k))
                        Next
                        w.Done(&HFE, 0, 0, 0)
                        p += 1   ' batch separator
                    End While
            End Select
        Catch ex As Exception
            Dim num = If(TypeOf ex Is SqlError, CType(ex, SqlError).Number, 50000), msg = ex.Message
            Dim mm = Regex.Match(msg, "^SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
            If mm.Success Then msg = mm.Groups(1).Value
            If TypeOf ex Is Microsoft.Data.Sqlite.SqliteException Then
                ' Only the error number is mapped; the message stays SQLite's own text, so clients
                ' see different wording from SQL Server's messages for the same numbers.
                num = If(msg.Contains("no such table"), 208, If(msg.Contains("no such column"), 207, If(msg.Contains("UNIQUE"), 2627, If(msg.Contains("NOT NULL"), 515, If(msg.Contains("syntax"), 102, 50000)))))
            ElseIf Not TypeOf ex Is SqlError Then
                Console.Error.WriteLine("error in: " & s.Current & vbLf & ex.ToString())
            End If
            ' Every error goes out with severity 16, whatever severity SQL Server would have used
            ' for it.
            w.Err(num, msg, s.CurrentProc, 16)
            w.Done(If(m.Type = &H3, &HFE, &HFD), 2, 0, 0)
        End Try
    End Sub

    Private Function ReadTI(d As Byte(), ByRef p As Integer) As TI
        Dim st = p, t As New TI With {.Type = d(p)}
        p += 1
        Select Case t.Type
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 : t.MaxLen = d(p) : p += 1
            Case &H6A, &H6C : t.MaxLen = d(p) : t.Prec = d(p + 1) : t.Scale = d(p + 2) : p += 3
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                t.MaxLen = U16(d, p) : p += 2
                If t.MaxLen = &HFFFF Then t.MaxLen = -1
                If t.Type <> &HA5 AndAlso t.Type <> &HAD Then p += 5
            Case &H63, &H23, &H22
                t.MaxLen = BitConverter.ToInt32(d, p) : p += 4
                If t.Type <> &H22 Then p += 5
            Case &H28
            Case &H29, &H2A, &H2B : t.Scale = d(p) : p += 1
            Case &H30, &H32 : t.MaxLen = 1 : t.Fixed = True
            Case &H34 : t.MaxLen = 2 : t.Fixed = True
            Case &H38, &H3B, &H7A, &H3A : t.MaxLen = 4 : t.Fixed = True
            Case &H7F, &H3E, &H3C, &H3D : t.MaxLen = 8 : t.Fixed = True
            Case &H1F : t.Fixed = True
            ' Any other parameter type, which SQL Server would accept, fails the whole request
            ' here.
            Case Else : Throw New SqlError(50000, "Parameter type 0x" & t.Type.ToString("X2") & " is not supported by this stand-in.")
        End Select
        t.Raw = d.Skip(st).Take(p - st).ToArray()
        Return t
    End Function

    Private Function ReadValue(d As Byte(), ByRef p As Integer, t As TI) As Object
        Dim len As Integer
        If t.Fixed Then
            len = t.MaxLen
        ElseIf {&HE7, &HEF, &HA7, &HAF, &HA5, &HAD}.Contains(t.Type) Then
            If t.MaxLen < 0 Then   ' PLP
                Dim total = BitConverter.ToInt64(d, p) : p += 8
                If total = -1 Then Return DBNull.Value
                Dim ms As New MemoryStream()
                Do
                    Dim n = BitConverter.ToInt32(d, p) : p += 4
                    If n = 0 Then Exit Do
                    ms.Write(d, p, n) : p += n
                Loop
                Return Decode(t, ms.ToArray(), 0, CInt(ms.Length))
            End If
            len = U16(d, p) : p += 2
            If len = &HFFFF Then Return DBNull.Value
        ElseIf {&H63, &H23, &H22}.Contains(t.Type) Then
            len = BitConverter.ToInt32(d, p) : p += 4
            If len = -1 Then Return DBNull.Value
        Else
            len = d(p) : p += 1
            If len = 0 Then Return DBNull.Value
        End If
        Dim v = Decode(t, d, p, len)
        p += len
        Return v
    End Function

    Private Function Decode(t As TI, d As Byte(), p As Integer, len As Integer) As Object
        Select Case t.Type
            Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(d, p, len)
            ' varchar bytes are decoded as Latin-1 whatever collation the client sent, while SQL
            ' Server uses the code page of that collation.
            Case &HA7, &HAF, &H23 : Return Encoding.Latin1.GetString(d, p, len)
            Case &HA5, &HAD, &H22 : Return d.Skip(p).Take(len).ToArray()
            Case &H68, &H32 : Return d(p) <> 0
            Case &H24 : Return New Guid(d.Skip(p).Take(16).ToArray()).ToString()
            Case &H6A, &H6C
                Dim mant As New BigInteger(d.Skip(p + 1).Take(len - 1).Concat({CByte(0)}).ToArray())
                Dim v = CDec(mant) / CDec(Math.Pow(10, t.Scale))
                Return If(d(p) = 0, -v, v)
            Case &H28 : Return DateTime.MinValue.AddDays(d(p) Or (d(p + 1) << 8) Or (d(p + 2) << 16))
            Case &H29, &H2A, &H2B
                Dim n = If(t.Scale <= 2, 3, If(t.Scale <= 4, 4, 5)), ticks = 0L
                For k = n - 1 To 0 Step -1 : ticks = ticks * 256 + d(p + k) : Next
                Dim day = If(t.Type = &H29, 0, d(p + n) Or (d(p + n + 1) << 8) Or (d(p + n + 2) << 16))
                Return DateTime.MinValue.AddDays(day).AddTicks(CLng(ticks * Math.Pow(10, 7 - t.Scale)))
        End Select
        Select Case t.Type
            Case &H6D, &H3B, &H3E : Return If(len = 4, CDbl(BitConverter.ToSingle(d, p)), BitConverter.ToDouble(d, p))
            Case &H6E, &H3C, &H7A
                Dim raw = If(len = 4, CLng(BitConverter.ToInt32(d, p)), (CLng(BitConverter.ToInt32(d, p)) << 32) Or BitConverter.ToUInt32(d, p + 4))
                Return raw / 10000D
            Case &H6F, &H3D, &H3A
                If len = 4 Then Return SqlT.Epoch.AddDays(U16(d, p)).AddMinutes(U16(d, p + 2))
                Return SqlT.Epoch.AddDays(BitConverter.ToInt32(d, p)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, p + 4) / 0.3))
        End Select
        Select Case len   ' integers
            Case 1 : Return CLng(d(p))
            Case 2 : Return CLng(BitConverter.ToInt16(d, p))
            Case 4 : Return CLng(BitConverter.ToInt32(d, p))
            Case Else : Return BitConverter.ToInt64(d, p)
        End Select
    End Function
End Module
