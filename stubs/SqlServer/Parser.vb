' Stand-in for SQL Server (TDS on 127.0.0.1, T-SQL subset run on SQLite), used because SQL Server can't be had on these machines.
' Parser: splits a batch into statements (separated by ';', new lines or nothing) and control flow (IF/ELSE, BEGIN/END, CREATE PROCEDURE).

''' <summary>A statement. Kind: sql, block, if, declare, set, return, create, proc, drop, exec, tran, print, raiserror.</summary>
Public Class Stmt
    Public Kind As String, Toks As List(Of Tok), Body As List(Of Stmt), ElseBody As List(Of Stmt)
    Public Proc As Proc, Src As String
End Class

Public Module Parser
    ''' <summary>Keywords that start a new statement when met outside parentheses.</summary>
    Private ReadOnly Starters As New HashSet(Of String) From {"SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "IF", "ELSE", "BEGIN", "END",
        "RETURN", "CREATE", "ALTER", "DROP", "EXEC", "EXECUTE", "WHILE", "PRINT", "COMMIT", "ROLLBACK", "RAISERROR", "TRUNCATE", "USE"}

    Public Function Parse(text As String) As List(Of Stmt)
        Dim ts = Lex(text), i = 0
        Return ParseList(ts, i, False, text)
    End Function

    Private Function ParseList(ts As List(Of Tok), ByRef i As Integer, inBlock As Boolean, text As String) As List(Of Stmt)
        Dim r As New List(Of Stmt)
        While i < ts.Count
            If ts(i).Is_(";") Then
                i += 1
            ElseIf ts(i).KW = "END" AndAlso inBlock Then
                i += 1 : Return r
            Else
                r.Add(ParseOne(ts, i, text))
            End If
        End While
        If inBlock Then Throw New SqlError(102, "Incorrect syntax: BEGIN without END.")
        Return r
    End Function

    Private Function ParseOne(ts As List(Of Tok), ByRef i As Integer, text As String) As Stmt
        Dim st = i, kw = ts(i).KW, nx = If(i + 1 < ts.Count, ts(i + 1).KW, "")
        Dim s As New Stmt With {.Kind = kw.ToLowerInvariant()}
        Select Case kw
            Case "BEGIN"
                If nx = "TRAN" OrElse nx = "TRANSACTION" Then
                    i += 1 : s.Kind = "tran" : s.Toks = Gather(ts, i, kw)
                    s.Toks.Insert(0, ts(st))
                Else
                    ' TRY/CATCH blocks, which SQL Server runs, are rejected outright.
                    If nx = "TRY" OrElse nx = "CATCH" Then Throw New SqlError(102, "BEGIN " & nx & " is not supported by this stand-in.")
                    i += 1 : s.Kind = "block" : s.Body = ParseList(ts, i, True, text)
                End If
            Case "IF"
                i += 1 : s.Toks = Gather(ts, i, kw)
                s.Body = New List(Of Stmt) From {ParseOne(ts, i, text)}
                While i < ts.Count AndAlso ts(i).Is_(";") : i += 1 : End While
                If i < ts.Count AndAlso ts(i).KW = "ELSE" Then
                    i += 1 : s.ElseBody = New List(Of Stmt) From {ParseOne(ts, i, text)}
                End If
            Case "CREATE", "ALTER"
                i += 1
                If ts(i).KW = "OR" Then i += 2
                If ts(i).KW = "PROC" OrElse ts(i).KW = "PROCEDURE" Then
                    i += 1 : s.Kind = "proc" : s.Proc = ParseProc(ts, i, text)
                Else
                    s.Kind = If(kw = "CREATE", "create", "alter") : s.Toks = Gather(ts, i, kw)
                End If
            Case "SELECT", "INSERT", "UPDATE", "DELETE", "TRUNCATE"
                s.Kind = "sql" : i += 1 : s.Toks = Gather(ts, i, kw)
                s.Toks.Insert(0, ts(st))
            Case "COMMIT", "ROLLBACK"
                s.Kind = "tran" : i += 1 : s.Toks = Gather(ts, i, kw)
                s.Toks.Insert(0, ts(st))
            Case "DECLARE", "SET", "RETURN", "DROP", "EXEC", "EXECUTE", "PRINT", "RAISERROR", "USE"
                If kw = "EXECUTE" Then s.Kind = "exec"
                i += 1 : s.Toks = Gather(ts, i, kw)
            ' WHILE is listed among the starters but has no case of its own, so a loop lands here
            ' and fails with error 102, where SQL Server would run it.
            Case Else
                ' A batch opening with WITH, as a common table expression does, is not a starter
                ' and so becomes an exec statement here instead of the query SQL Server would run.
                If i = 0 AndAlso ts(i).IsName AndAlso Not Starters.Contains(kw) Then
                    s.Kind = "exec" : s.Toks = Gather(ts, i, "EXEC")   ' a batch that is just a procedure name runs it
                Else
                    Throw New SqlError(102, "Incorrect syntax near '" & ts(i).Text & "'.")
                End If
        End Select
        Dim last = ts(Math.Max(st, Math.Min(i, ts.Count) - 1))
        s.Src = text.Substring(ts(st).Pos, Math.Max(0, last.EndPos - ts(st).Pos))
        Return s
    End Function

    ''' <summary>Tokens of one statement, up to ';' or the keyword that starts the next one.</summary>
    Private Function Gather(ts As List(Of Tok), ByRef i As Integer, lead As String) As List(Of Tok)
        Dim r As New List(Of Tok), d = 0, cases = 0, sawSet = False, sawSel = False
        While i < ts.Count
            Dim t = ts(i), kw = t.KW
            If d = 0 Then
                If t.Is_(";") Then i += 1 : Exit While
                If Starters.Contains(kw) Then
                    Dim stops = True
                    Select Case kw
                        Case "SELECT"
                            Dim pv = If(r.Count > 0, r(r.Count - 1).KW, "")
                            If (lead = "INSERT" AndAlso Not sawSel) OrElse pv = "UNION" OrElse pv = "ALL" OrElse pv = "EXCEPT" OrElse pv = "INTERSECT" Then stops = False
                            If lead = "CREATE" AndAlso r.Count > 0 AndAlso r(0).KW = "VIEW" Then stops = False
                        Case "SET"
                            If lead = "UPDATE" AndAlso Not sawSet Then stops = False : sawSet = True
                        Case "END", "ELSE"
                            If cases > 0 Then stops = False
                        Case "DROP"
                            If lead = "ALTER" Then stops = False
                    End Select
                    If stops Then Exit While
                End If
                If kw = "VALUES" OrElse kw = "SELECT" Then sawSel = True
            End If
            If kw = "CASE" Then cases += 1
            If kw = "END" AndAlso cases > 0 Then cases -= 1
            If t.Is_("(") Then d += 1
            If t.Is_(")") Then d -= 1
            r.Add(t) : i += 1
        End While
        Return r
    End Function

    ''' <summary>CREATE PROCEDURE name [(] @p type [= default] [OUTPUT], ... [)] AS body: the body runs to the end of the batch.</summary>
    Private Function ParseProc(ts As List(Of Tok), ByRef i As Integer, text As String) As Proc
        Dim p As New Proc With {.Name = ReadName(ts, i)}
        Dim e = i, d = 0
        While e < ts.Count AndAlso Not (d = 0 AndAlso ts(e).KW = "AS")
            If ts(e).Is_("(") Then d += 1
            If ts(e).Is_(")") Then d -= 1
            e += 1
        End While
        Dim a = i, b = e
        If a < b AndAlso ts(a).Is_("(") AndAlso Close(ts, a) = b - 1 Then a += 1 : b -= 1
        For Each part In SplitCommas(ts, a, b)
            If part.Count = 0 OrElse part(0).Kind <> TK.Var Then Continue For ' WITH RECOMPILE and the like
            Dim j = 1, pp As New ProcParam With {.Name = part(0).Text}
            If part(j).KW = "AS" Then j += 1
            pp.T = SqlT.Read(part, j)
            If j < part.Count AndAlso part(j).Is_("=") Then
                j += 1 : pp.Def = New List(Of Tok)
                While j < part.Count AndAlso Not {"OUTPUT", "OUT", "READONLY"}.Contains(part(j).KW)
                    pp.Def.Add(part(j)) : j += 1
                End While
            End If
            pp.Output = j < part.Count AndAlso (part(j).KW = "OUTPUT" OrElse part(j).KW = "OUT")
            p.Params.Add(pp)
        Next
        i = e + 1
        p.Body = ParseList(ts, i, False, text)
        Return p
    End Function
End Module
