' Stand-in for SQL Server (TDS on 127.0.0.1, T-SQL subset run on SQLite), used because SQL Server can't be had on these machines.
' Translator: one T-SQL statement (tokens) to SQLite text, with the declared types of its result columns.

''' <summary>A statement ready for SQLite.</summary>
Public Class Translated
    Public Sql As String, Kind As String
    Public Used As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)              ' variables to bind
    Public Hints As New Dictionary(Of String, SqlT)(StringComparer.OrdinalIgnoreCase)   ' result column name -> type
    Public Assign As List(Of String)                                                    ' SELECT @v = ...: the variable of each column
End Class

Public Module Translator
    Private ReadOnly NotAlias As New HashSet(Of String) From {"WHERE", "SET", "ON", "INNER", "LEFT", "RIGHT", "FULL", "OUTER", "CROSS", "JOIN", "GROUP",
        "ORDER", "HAVING", "UNION", "VALUES", "SELECT", "FROM", "AS", "WITH", "INTO", "EXCEPT", "INTERSECT", "END", "ELSE", "WHEN", "THEN", "AND",
        "OR", "NOT", "IS", "IN", "INSERT", "UPDATE", "DELETE", "DECLARE", "IF", "BEGIN", "RETURN", "EXEC", "NULL", "ASC", "DESC", "LIMIT", "BETWEEN", "LIKE", "OUTPUT"}
    Private ReadOnly Cmp As New HashSet(Of String) From {"=", "<>", "!=", "<", ">", "<=", ">="}
    Private ReadOnly ClauseEnd As New HashSet(Of String) From {"FROM", "WHERE", "GROUP", "ORDER", "HAVING", "UNION", "EXCEPT", "INTERSECT", "INTO"}

    ''' <summary>Tables named in a statement, by name and alias.</summary>
    Private Class Ctx
        Public Tables As New Dictionary(Of String, Table)(StringComparer.OrdinalIgnoreCase), Sc As Scope
        Public Function ColOf(qual As String, name As String) As Col
            Dim tb As Table = Nothing
            If qual <> "" Then
                If Not Tables.TryGetValue(qual, tb) Then tb = FindTable(qual)
                Return tb?.Find(name)
            End If
            For Each t In Tables.Values
                Dim c = t.Find(name)
                If c IsNot Nothing Then Return c
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>Translates an expression or a clause (no statement-level rewriting).</summary>
    Public Function Expr(ts As List(Of Tok), sc As Scope, Optional used As HashSet(Of String) = Nothing) As String
        Dim x = NewCtx(ts, sc), r = Common(ts, x)
        CollectVars(ts, used)
        Return Join(Fn(Tops(r), sc))
    End Function

    Public Function Statement(ts As List(Of Tok), sc As Scope) As Translated
        Dim tr As New Translated With {.Kind = ts(0).KW}
        Dim x = NewCtx(ts, sc), r = Common(ts, x)
        CollectVars(ts, tr.Used)
        Select Case tr.Kind
            Case "INSERT" : r = FixInsert(r)
            Case "DELETE" : r = FixDelete(r, x)
            Case "UPDATE" : r = FixUpdate(r, x)
            Case "SELECT" : r = SelectList(r, x, tr)
            ' SQL Server's TRUNCATE TABLE also resets the table's identity seed. Here it becomes a
            ' plain DELETE FROM of the named table, with no reseed step.
            Case "TRUNCATE" : r = New List(Of Tok) From {New Tok(TK.Raw, "DELETE FROM"), r(2)}
        End Select
        tr.Sql = Join(Fn(Tops(r), sc))
        Return tr
    End Function

    Private Function NewCtx(ts As List(Of Tok), sc As Scope) As Ctx
        Dim x As New Ctx With {.Sc = sc}
        For i = 0 To ts.Count - 1
            Dim t = ts(i)
            If Not t.IsName OrElse (i > 0 AndAlso ts(i - 1).Is_(".")) OrElse (i + 1 < ts.Count AndAlso ts(i + 1).Is_(".")) Then Continue For
            Dim tb = FindTable(t.Text)
            If tb Is Nothing Then Continue For
            x.Tables(tb.Name) = tb
            Dim j = i + 1
            If j < ts.Count AndAlso ts(j).KW = "AS" Then j += 1
            If j < ts.Count AndAlso ts(j).IsName AndAlso Not NotAlias.Contains(ts(j).KW) AndAlso Not (j + 1 < ts.Count AndAlso ts(j + 1).Is_("(")) Then x.Tables(ts(j).Text) = tb
        Next
        Return x
    End Function

    Private Sub CollectVars(ts As List(Of Tok), used As HashSet(Of String))
        If used Is Nothing Then Return
        For Each t In ts
            If t.Kind = TK.Var AndAlso Not t.Text.StartsWith("@@") Then used.Add(t.Text)
        Next
    End Sub

    ''' <summary>Drops dbo. and NOLOCK hints, turns string '+' into '||' and normalises date literals compared with datetime columns.</summary>
    Private Function Common(ts0 As List(Of Tok), x As Ctx) As List(Of Tok)
        Dim r As New List(Of Tok), n = ts0.Count
        For i = 0 To n - 1
            Dim t = ts0(i)
            If t.IsName AndAlso t.Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso i + 2 < n AndAlso ts0(i + 1).Is_(".") AndAlso ts0(i + 2).IsName Then
                i += 1 : Continue For
            End If
            If t.KW = "WITH" AndAlso i + 2 < n AndAlso ts0(i + 1).Is_("(") AndAlso ts0(i + 2).KW = "NOLOCK" Then
                ' The whole parenthesised hint list after WITH (NOLOCK ...) is skipped, so any
                ' other table hints in the same parentheses are dropped too. SQL Server would
                ' apply them.
                i = Close(ts0, i + 1) : Continue For
            End If
            r.Add(t)
        Next
        Dim chainEnd = -1
        For k = 1 To r.Count - 1
            Dim t = r(k), nx = If(k + 1 < r.Count, r(k + 1), New Tok(TK.Op, ";"))
            If t.Is_("+") AndAlso k + 1 < r.Count AndAlso IsOperandEnd(r(k - 1)) Then
                Dim ls = OperandStart(r, k - 1), re = OperandEnd(r, k + 1)
                Dim num = r(ls).Kind = TK.Num OrElse r(k + 1).Kind = TK.Num
                If Not num AndAlso (chainEnd = k - 1 OrElse IsText(TypeAt(r, ls, k, x)) OrElse IsText(TypeAt(r, k + 1, re, x))) Then
                    r(k) = New Tok(TK.Op, "||") : chainEnd = re - 1
                End If
            ElseIf t.Kind = TK.Str OrElse (t.Kind = TK.Var AndAlso IsText(TypeAt(r, k, k + 1, x)) AndAlso Not (nx.Is_("=") AndAlso (r(k - 1).KW = "SELECT" OrElse r(k - 1).Is_(",")))) Then
                ' 'literal' or @text compared with a datetime column: make it a date as SQL Server would
                If t.Kind = TK.Str AndAlso Not SqlT.LooksLikeDate(t.Text) Then Continue For
                Dim other As SqlT = Nothing
                If Cmp.Contains(r(k - 1).Text) AndAlso r(k - 1).Kind = TK.Op Then
                    other = TypeAt(r, OperandStart(r, k - 2), k - 1, x)
                ElseIf Cmp.Contains(nx.Text) AndAlso nx.Kind = TK.Op Then
                    other = TypeAt(r, k + 2, OperandEnd(r, k + 2), x)
                ElseIf r(k - 1).KW = "BETWEEN" Then
                    other = TypeAt(r, OperandStart(r, k - 2), k - 1, x)
                ElseIf k > 3 AndAlso r(k - 1).KW = "AND" AndAlso r(k - 3).KW = "BETWEEN" Then
                    other = TypeAt(r, OperandStart(r, k - 4), k - 3, x)
                End If
                If other IsNot Nothing AndAlso other.Kind = "datetime" Then
                    r(k) = If(t.Kind = TK.Str, New Tok(TK.Str, CStr(other.Store(t.Text))), New Tok(TK.Raw, "__dt(" & t.Sql() & ")"))
                End If
            End If
        Next
        Return r
    End Function

    Private Function IsText(t As SqlT) As Boolean
        Return t IsNot Nothing AndAlso t.IsText
    End Function

    Private Function IsOperandEnd(t As Tok) As Boolean
        Return t.Kind = TK.Word OrElse t.Kind = TK.Str OrElse t.Kind = TK.Num OrElse t.Kind = TK.Var OrElse t.Is_(")")
    End Function

    ''' <summary>Start of the operand that ends at token e.</summary>
    Private Function OperandStart(r As List(Of Tok), e As Integer) As Integer
        If e < 0 Then Return 0
        If r(e).Is_(")") Then
            Dim d = 0
            For j = e To 0 Step -1
                If r(j).Is_(")") Then d += 1
                If r(j).Is_("(") Then d -= 1
                If d = 0 Then
                    If j > 0 AndAlso r(j - 1).IsName AndAlso Not NotAlias.Contains(r(j - 1).KW) AndAlso r(j - 1).KW <> "EXISTS" Then Return j - 1
                    Return j
                End If
            Next
            Return 0
        End If
        If r(e).IsName AndAlso e >= 2 AndAlso r(e - 1).Is_(".") Then Return e - 2
        Return e
    End Function

    ''' <summary>End (exclusive) of the operand that starts at token s.</summary>
    Private Function OperandEnd(r As List(Of Tok), s As Integer) As Integer
        If s >= r.Count Then Return s
        If r(s).Is_("(") Then Return Close(r, s) + 1
        If r(s).IsName AndAlso s + 1 < r.Count AndAlso r(s + 1).Is_("(") Then Return Close(r, s + 1) + 1
        If r(s).IsName AndAlso s + 2 < r.Count AndAlso r(s + 1).Is_(".") Then Return s + 3
        Return s + 1
    End Function

    ''' <summary>Declared type of the expression r(a..b-1), when it can be told from the text.</summary>
    Private Function TypeAt(r As List(Of Tok), a As Integer, b As Integer, x As Ctx) As SqlT
        Dim n = b - a
        If n <= 0 Then Return Nothing
        Dim t0 = r(a)
        If n = 1 Then
            Select Case t0.Kind
                Case TK.Str : Return New SqlT("nvarchar", Math.Max(1, t0.Text.Length))
                ' A literal with a decimal point is typed float here. SQL Server types such a
                ' literal as decimal (numeric) and gives float only to literals written in
                ' exponent form.
                Case TK.Num : Return If(t0.Text.Contains("."c) OrElse t0.Text.ToLowerInvariant().Contains("e"c), New SqlT("float"), New SqlT("int"))
                Case TK.Var
                    If t0.Text.StartsWith("@@") Then Return New SqlT("int")
                    Dim v As Var = Nothing
                    If x.Sc IsNot Nothing AndAlso x.Sc.Vars.TryGetValue(t0.Text, v) Then Return v.T
                    Return Nothing
                Case TK.Word : Return x.ColOf("", t0.Text)?.T
            End Select
            Return Nothing
        End If
        If n = 3 AndAlso t0.IsName AndAlso r(a + 1).Is_(".") AndAlso r(a + 2).IsName Then Return x.ColOf(t0.Text, r(a + 2).Text)?.T
        If t0.Is_("(") AndAlso Close(r, a) = b - 1 Then Return TypeAt(r, a + 1, b - 1, x)
        ' CASE: the widest of its results; arithmetic: the widest of its operands
        Dim isCase = t0.KW = "CASE" AndAlso r(b - 1).KW = "END", parts As New List(Of SqlT), d = 0, cs = 0, st = If(isCase, -1, a)
        For j = a To b - 1
            Dim t = r(j), k = t.KW
            If t.Is_("(") Then d += 1
            If t.Is_(")") Then d -= 1
            Dim cut = d = 0 AndAlso If(isCase, cs = 1 AndAlso (k = "WHEN" OrElse k = "ELSE" OrElse k = "END"), cs = 0 AndAlso {"+", "-", "*", "/", "%"}.Contains(t.Text) AndAlso t.Kind = TK.Op AndAlso j > a)
            If cut AndAlso st >= 0 Then
                If Not (j = st + 1 AndAlso r(st).KW = "NULL") Then parts.Add(TypeAt(r, st, j, x))
                st = -1
            End If
            If k = "CASE" Then cs += 1
            If k = "END" Then cs -= 1
            If d = 0 AndAlso (If(isCase, cs = 1 AndAlso (k = "THEN" OrElse k = "ELSE"), cut)) Then st = j + 1
        Next
        If Not isCase AndAlso parts.Count > 0 AndAlso st >= 0 Then parts.Add(TypeAt(r, st, b, x))
        If parts.Count > 0 Then
            If parts.Contains(Nothing) Then Return Nothing
            Dim rank = {"datetime", "float", "decimal", "money", "bigint", "int", "smallint", "tinyint", "bit", "nvarchar"}
            Return parts.OrderBy(Function(p) Array.IndexOf(rank, p.Kind)).First()
        End If
        If t0.IsName AndAlso r(a + 1).Is_("(") AndAlso Close(r, a + 1) = b - 1 Then
            Dim args = SplitCommas(r, a + 2, b - 1)
            If args.Count = 0 Then args.Add(New List(Of Tok))
            Dim first = Function() TypeAt(args(0), 0, args(0).Count, x)
            Select Case t0.KW
                Case "CONVERT", "TRY_CONVERT" : Return SqlT.Read(args(0), 0)
                Case "CAST", "TRY_CAST"
                    Dim k = LastAs(args(0))
                    Return If(k < 0, Nothing, SqlT.Read(args(0), k + 1))
                Case "COUNT" : Return New SqlT("int")
                Case "COUNT_BIG" : Return New SqlT("bigint")
                Case "SUM", "AVG"
                    Dim t = first()
                    Return If(t IsNot Nothing AndAlso t.IsInt AndAlso t.Kind <> "bigint", New SqlT("int"), t)
                Case "MAX", "MIN", "ISNULL", "IFNULL", "COALESCE", "ABS", "ROUND", "FLOOR", "CEILING" : Return first()
                ' SQL Server's DATEADD returns the type of its date argument, so a date stays
                ' date. Here it is always typed datetime.
                Case "GETDATE", "GETUTCDATE", "DATEADD" : Return New SqlT("datetime")
                Case "DATEDIFF", "DATEPART", "YEAR", "MONTH", "DAY", "LEN", "CHARINDEX" : Return New SqlT("int")
                ' NEWID is typed nvarchar here, while SQL Server's NEWID returns uniqueidentifier.
                Case "UPPER", "LOWER", "LTRIM", "RTRIM", "SUBSTRING", "LEFT", "RIGHT", "REPLACE", "SPACE", "REPLICATE", "NEWID" : Return New SqlT("nvarchar")
            End Select
        End If
        Return Nothing
    End Function

    Private Function LastAs(ts As List(Of Tok)) As Integer
        Dim d = 0, k = -1
        For j = 0 To ts.Count - 1
            If ts(j).Is_("(") Then d += 1
            If ts(j).Is_(")") Then d -= 1
            If d = 0 AndAlso ts(j).KW = "AS" Then k = j
        Next
        Return k
    End Function

    ''' <summary>Index of the first depth-0 token from s whose keyword is in kws (or -1).</summary>
    Private Function FindKw(r As List(Of Tok), s As Integer, ParamArray kws As String()) As Integer
        Dim d = 0
        For j = s To r.Count - 1
            If r(j).Is_("(") Then d += 1
            If r(j).Is_(")") Then d -= 1
            If d = 0 AndAlso kws.Contains(r(j).KW) Then Return j
        Next
        Return -1
    End Function

    Private Function W(s As String) As Tok
        Return New Tok(TK.Raw, s)
    End Function

    ''' <summary>INSERT [INTO] t [(cols)] ...: adds INTO, and the column list (without the identity) when it is missing.</summary>
    Private Function FixInsert(r As List(Of Tok)) As List(Of Tok)
        If r(1).KW <> "INTO" Then r.Insert(1, W("INTO"))
        Dim j = 2, tb = FindTable(ReadName(r, j))
        If tb IsNot Nothing AndAlso j < r.Count AndAlso (r(j).KW = "VALUES" OrElse r(j).KW = "SELECT") Then
            r.Insert(j, W("(" & String.Join(", ", tb.Cols.Where(Function(c) Not c.Identity).Select(Function(c) Q(c.Name))) & ")"))
        End If
        Return r
    End Function

    ''' <summary>DELETE [FROM] t [FROM joins] WHERE ...</summary>
    Private Function FixDelete(r As List(Of Tok), x As Ctx) As List(Of Tok)
        If r(1).KW <> "FROM" Then r.Insert(1, W("FROM"))
        Dim f = FindKw(r, 3, "FROM")
        If f < 0 Then Return r
        Dim target = r(2).Text, tb As Table = Nothing
        x.Tables.TryGetValue(target, tb)
        Dim res As New List(Of Tok) From {W("DELETE FROM " & Q(If(tb?.Name, target)) & " WHERE rowid IN (SELECT " & Q(target) & ".rowid FROM")}
        res.AddRange(r.Skip(f + 1))
        res.Add(W(")"))
        Return res
    End Function

    ''' <summary>UPDATE t SET [t.]c = ... [FROM t JOIN ...] [WHERE ...] to SQLite's UPDATE ... FROM.</summary>
    Private Function FixUpdate(r As List(Of Tok), x As Ctx) As List(Of Tok)
        Dim j = 1, target = ReadName(r, j), s = FindKw(r, j, "SET")
        If s < 0 Then Return r
        Dim f = FindKw(r, s, "FROM"), wh = FindKw(r, s, "WHERE")
        Dim setEnd = If(f >= 0, f, If(wh >= 0, wh, r.Count))
        Dim sets = SplitCommas(r, s + 1, setEnd)
        For Each it In sets   ' SET t.col = ... -> SET col = ...
            If it.Count > 3 AndAlso it(1).Is_(".") AndAlso it(2).IsName Then it.RemoveRange(0, 2)
        Next
        Dim tb As Table = Nothing
        x.Tables.TryGetValue(target, tb)
        Dim head = "UPDATE " & Q(If(tb?.Name, target))
        Dim fromPart As New List(Of Tok), conds As New List(Of List(Of Tok))
        If f >= 0 Then
            ' split FROM into table refs: [join words] name [AS] [alias] [ON cond]
            Dim segs As New List(Of List(Of Tok)), cur As New List(Of Tok), d = 0, fe = If(wh >= 0, wh, r.Count)
            For k = f + 1 To fe - 1
                Dim t = r(k)
                If t.Is_("(") Then d += 1
                If t.Is_(")") Then d -= 1
                If d = 0 AndAlso (t.Is_(",") OrElse {"INNER", "LEFT", "RIGHT", "CROSS", "FULL", "JOIN"}.Contains(t.KW)) AndAlso cur.Count > 0 AndAlso Not {"INNER", "LEFT", "RIGHT", "CROSS", "FULL", "OUTER"}.Contains(cur(cur.Count - 1).KW) Then
                    segs.Add(cur) : cur = New List(Of Tok)
                End If
                cur.Add(t)
            Next
            segs.Add(cur)
            Dim found = -1
            For k = 0 To segs.Count - 1
                Dim sg = segs(k), p = 0
                While p < sg.Count AndAlso ({"INNER", "LEFT", "RIGHT", "CROSS", "FULL", "OUTER", "JOIN"}.Contains(sg(p).KW) OrElse sg(p).Is_(",")) : p += 1 : End While
                Dim nm = ReadName(sg, p), al = ""
                If p < sg.Count AndAlso sg(p).KW = "AS" Then p += 1
                If p < sg.Count AndAlso sg(p).IsName AndAlso sg(p).KW <> "ON" Then al = sg(p).Text : p += 1
                If found < 0 AndAlso (nm.Equals(target, StringComparison.OrdinalIgnoreCase) OrElse al.Equals(target, StringComparison.OrdinalIgnoreCase)) Then
                    found = k
                    head = "UPDATE " & Q(nm) & If(al <> "", " AS " & Q(al), "")
                    If p < sg.Count AndAlso sg(p).KW = "ON" Then conds.Add(sg.GetRange(p + 1, sg.Count - p - 1))
                End If
            Next
            If found >= 0 Then
                segs.RemoveAt(found)
                If found = 0 AndAlso segs.Count > 0 Then  ' the next table becomes the first: its ON goes to WHERE
                    Dim sg = segs(0), p = 0
                    While p < sg.Count AndAlso ({"INNER", "LEFT", "RIGHT", "CROSS", "FULL", "OUTER", "JOIN"}.Contains(sg(p).KW) OrElse sg(p).Is_(",")) : p += 1 : End While
                    Dim o = FindKw(sg, p, "ON")
                    If o >= 0 Then conds.Add(sg.GetRange(o + 1, sg.Count - o - 1)) : sg.RemoveRange(o, sg.Count - o)
                    sg.RemoveRange(0, p)
                End If
            End If
            For Each sg In segs : fromPart.AddRange(sg) : Next
        End If
        If wh >= 0 Then conds.Add(r.GetRange(wh + 1, r.Count - wh - 1))
        Dim res As New List(Of Tok) From {W(head), W("SET")}
        For k = 0 To sets.Count - 1
            If k > 0 Then res.Add(New Tok(TK.Op, ","))
            res.AddRange(sets(k))
        Next
        If fromPart.Count > 0 Then res.Add(W("FROM")) : res.AddRange(fromPart)
        For k = 0 To conds.Count - 1
            res.Add(W(If(k = 0, "WHERE (", "AND (")))
            res.AddRange(conds(k))
            res.Add(W(")"))
        Next
        Return res
    End Function

    ''' <summary>The outer SELECT list: names expressions (so their type can be found by name) and reads SELECT @v = ... assignments.</summary>
    Private Function SelectList(r As List(Of Tok), x As Ctx, tr As Translated) As List(Of Tok)
        Dim a = 1
        If r(a).KW = "DISTINCT" OrElse r(a).KW = "ALL" Then a += 1
        If r(a).KW = "TOP" Then a = If(r(a + 1).Is_("("), Close(r, a + 1) + 1, a + 2)
        Dim e = FindKw(r, a, ClauseEnd.ToArray())
        If e < 0 Then e = r.Count
        Dim items = SplitCommas(r, a, e), res = r.GetRange(0, a), idx = 0
        If items.Count > 0 AndAlso items(0).Count > 1 AndAlso items(0)(0).Kind = TK.Var AndAlso items(0)(1).Is_("=") Then tr.Assign = New List(Of String)
        For Each it In items
            idx += 1
            If res.Count > a Then res.Add(New Tok(TK.Op, ","))
            If tr.Assign IsNot Nothing Then
                tr.Assign.Add(it(0).Text)
                res.AddRange(it.Skip(2)) : res.Add(W("AS __a" & idx))
                Continue For
            End If
            Dim c = it.Count, aka As String = Nothing, ex = it
            If c >= 3 AndAlso it(c - 2).KW = "AS" Then
                aka = it(c - 1).Text : ex = it.GetRange(0, c - 2)
            ElseIf c >= 3 AndAlso it(0).IsName AndAlso it(1).Is_("=") Then
                aka = it(0).Text : ex = it.GetRange(2, c - 2)
            ElseIf c >= 2 AndAlso it(c - 1).IsName AndAlso Not NotAlias.Contains(it(c - 1).KW) AndAlso IsOperandEnd(it(c - 2)) AndAlso Not it(c - 2).Is_(".") AndAlso Not (c = 3 AndAlso it(1).Is_(".")) Then
                aka = it(c - 1).Text : ex = it.GetRange(0, c - 1)
            End If
            Dim simple = (ex.Count = 1 AndAlso ex(0).IsName) OrElse (ex.Count = 3 AndAlso ex(0).IsName AndAlso ex(1).Is_(".") AndAlso ex(2).IsName)
            If ex.Count > 0 AndAlso ex(ex.Count - 1).Is_("*") Then
                res.AddRange(it) : Continue For
            End If
            Dim t = TypeAt(ex, 0, ex.Count, x)
            Dim nm = If(aka, If(simple, ex(ex.Count - 1).Text, "__e" & idx))
            If t IsNot Nothing AndAlso Not tr.Hints.ContainsKey(nm) Then tr.Hints(nm) = t
            res.AddRange(ex)
            If aka IsNot Nothing OrElse Not simple Then res.Add(W("AS " & Q(nm)))
        Next
        res.AddRange(r.Skip(e))
        Return res
    End Function

    ''' <summary>SELECT [DISTINCT] TOP n / TOP (n) ... to ... LIMIT n (at the end of that SELECT).</summary>
    Private Function Tops(r As List(Of Tok)) As List(Of Tok)
        Do
            Dim i = r.FindIndex(Function(t) t.KW = "TOP")
            If i < 1 Then Return r
            Dim lim As List(Of Tok), e As Integer
            If r(i + 1).Is_("(") Then
                e = Close(r, i + 1) : lim = r.GetRange(i + 1, e - i)
            Else
                e = i + 1 : lim = New List(Of Tok) From {r(i + 1)}
            End If
            ' SQL Server accepts TOP n PERCENT. This stub rejects it with an error instead of
            ' translating it.
            If e + 1 < r.Count AndAlso r(e + 1).KW = "PERCENT" Then Throw New SqlError(102, "TOP ... PERCENT is not supported by this stand-in.")
            r.RemoveRange(i, e - i + 1)
            Dim d = 0, k = i
            While k < r.Count
                If r(k).Is_("(") Then d += 1
                If r(k).Is_(")") Then d -= 1
                If d < 0 OrElse (d = 0 AndAlso {"UNION", "EXCEPT", "INTERSECT"}.Contains(r(k).KW)) Then Exit While
                k += 1
            End While
            r.Insert(k, W("LIMIT"))
            r.InsertRange(k + 1, lim)
        Loop
    End Function

    ''' <summary>Functions and globals: CONVERT/CAST, ISNULL, LEFT/RIGHT, DATEADD parts, @@IDENTITY, @@ROWCOUNT, SCOPE_IDENTITY().</summary>
    Private Function Fn(ts As List(Of Tok), sc As Scope) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0
        While i < ts.Count
            Dim t = ts(i), k = t.KW, call_ = i + 1 < ts.Count AndAlso ts(i + 1).Is_("(")
            If t.Kind = TK.Var AndAlso t.Text.StartsWith("@@") Then
                Dim s = sc?.S
                Select Case t.Text.ToUpperInvariant()
                    ' @@IDENTITY and SCOPE_IDENTITY() both become SQLite's last_insert_rowid, so
                    ' they always give the same value. In SQL Server, @@IDENTITY also sees
                    ' identity values created by triggers, while SCOPE_IDENTITY keeps to the
                    ' current scope.
                    Case "@@IDENTITY" : r.Add(W("last_insert_rowid()"))
                    Case "@@ROWCOUNT" : r.Add(W(If(s Is Nothing, 0, s.RowCount).ToString()))
                    Case "@@TRANCOUNT" : r.Add(W(If(s Is Nothing, 0, s.TranCount).ToString()))
                    ' Both are fixed at 0 here. In SQL Server, @@ERROR holds the error number of
                    ' the last statement and @@FETCH_STATUS the result of the last cursor fetch.
                    Case "@@ERROR", "@@FETCH_STATUS" : r.Add(W("0"))
                    ' A fixed session id, whereas SQL Server returns the real id of the current
                    ' session.
                    Case "@@SPID" : r.Add(W("51"))
                    Case Else : Throw New SqlError(137, "Must declare the scalar variable """ & t.Text & """.")
                End Select
            ElseIf call_ AndAlso (k = "CONVERT" OrElse k = "CAST" OrElse k = "TRY_CONVERT" OrElse k = "TRY_CAST") Then
                Dim e = Close(ts, i + 1), ty As SqlT, xs As String, style = ""
                If k.EndsWith("CONVERT") Then
                    Dim args = SplitCommas(ts, i + 2, e)
                    ty = SqlT.Read(args(0), 0) : xs = Join(Fn(args(1), sc))
                    If args.Count > 2 Then style = Join(Fn(args(2), sc))
                Else
                    Dim inner = ts.GetRange(i + 2, e - i - 2), a = LastAs(inner)
                    ty = SqlT.Read(inner, a + 1) : xs = Join(Fn(inner.GetRange(0, a), sc))
                End If
                ' TRY_CONVERT and TRY_CAST get the same expression as CONVERT and CAST. SQL Server
                ' returns NULL from the TRY_ forms where the plain forms would raise a conversion
                ' error.
                r.Add(W(Conv(ty, xs, style)))
                i = e + 1 : Continue While
            ElseIf call_ AndAlso k = "ISNULL" Then
                r.Add(W("IFNULL"))
            ElseIf call_ AndAlso (k = "LEFT" OrElse k = "RIGHT") Then
                r.Add(W("__" & k.ToLowerInvariant()))
            ElseIf call_ AndAlso k = "SCOPE_IDENTITY" Then
                r.Add(W("last_insert_rowid"))
            ElseIf call_ AndAlso (k = "DATEADD" OrElse k = "DATEDIFF" OrElse k = "DATEPART") AndAlso i + 2 < ts.Count AndAlso ts(i + 2).IsName Then
                r.Add(t) : r.Add(ts(i + 1)) : r.Add(New Tok(TK.Str, ts(i + 2).Text))
                i += 3 : Continue While
            Else
                r.Add(t)
            End If
            i += 1
        End While
        Return r
    End Function

    ''' <summary>SQLite expression for CONVERT(type, x [, style]).</summary>
    Private Function Conv(t As SqlT, x As String, style As String) As String
        If t.Kind = "bit" Then Return "__bit(" & x & ")"
        If t.IsInt Then Return "CAST((" & x & ") AS INTEGER)"
        Select Case t.Kind
            Case "float" : Return "CAST((" & x & ") AS REAL)"
            ' Money and decimal become a REAL rounded to the type's scale, so values are binary
            ' floating point. SQL Server stores these types as exact fixed-point values.
            Case "money", "decimal" : Return "ROUND(CAST((" & x & ") AS REAL), " & t.Scale & ")"
            Case "datetime" : Return "__dt(" & x & If(style = "", "", ", " & style) & ")"
        End Select
        Return "__str(" & x & ", " & t.Len & If(style = "", "", ", " & style) & ")"
    End Function
End Module
