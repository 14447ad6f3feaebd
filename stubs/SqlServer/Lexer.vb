' Stand-in for SQL Server (TDS on 127.0.0.1, T-SQL subset run on SQLite), used because SQL Server can't be had on these machines.
' Lexer: T-SQL text to tokens (comments dropped, [brackets] and N'' unwrapped).
Imports System.Text

Public Enum TK
    Word    ' identifier or keyword; Quoted when it was [bracketed] or "quoted"
    Str     ' string literal, Text is the value
    Num
    Var     ' @name or @@name
    Op      ' punctuation and operators
    Raw     ' already translated SQLite text
End Enum

Public Class Tok
    Public Kind As TK, Text As String, Quoted As Boolean, Pos As Integer, EndPos As Integer
    Public Sub New(k As TK, t As String, Optional q As Boolean = False)
        Kind = k : Text = t : Quoted = q
    End Sub
    ''' <summary>Upper-case keyword text, or "" when the token is not a plain word.</summary>
    Public ReadOnly Property KW As String
        Get
            Return If(Kind = TK.Word AndAlso Not Quoted, Text.ToUpperInvariant(), "")
        End Get
    End Property
    Public Function Is_(op As String) As Boolean
        Return Kind = TK.Op AndAlso Text = op
    End Function
    Public ReadOnly Property IsName As Boolean
        Get
            Return Kind = TK.Word
        End Get
    End Property
    ''' <summary>The token as SQLite text.</summary>
    Public Function Sql() As String
        Select Case Kind
            Case TK.Str : Return "'" & Text.Replace("'", "''") & "'"
            Case TK.Word : Return If(Quoted, """" & Text.Replace("""", """""") & """", Text)
            Case TK.Var : Return Text.ToLowerInvariant()
            Case Else : Return Text
        End Select
    End Function
    Public Overrides Function ToString() As String
        Return Sql()
    End Function
End Class

Public Module Lexer
    ''' <summary>
    ''' Only += and -= of T-SQL's compound assignments are known here; *=, /=, %=, &amp;=, |= and ^=
    ''' are lexed as two separate operator tokens.
    ''' </summary>
    Private ReadOnly Ops As String() = {"<>", "!=", "<=", ">=", "!<", "!>", "||", "+=", "-="}

    Public Function Lex(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0, n = s.Length
        While i < n
            Dim c = s(i), st = i
            If Char.IsWhiteSpace(c) Then
                i += 1 : Continue While
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                While i < n AndAlso s(i) <> vbLf : i += 1 : End While
                Continue While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                Dim e = s.IndexOf("*/", i + 2)
                i = If(e < 0, n, e + 2) : Continue While
            End If
            Dim t As Tok
            If c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                t = New Tok(TK.Str, ReadQuoted(s, i, "'"c))
            ElseIf c = "["c Then
                ' The name ends at the first ], so the ]] escape that SQL Server allows inside
                ' brackets is not understood, and a missing ] takes the rest of the text as the
                ' name instead of raising an error.
                Dim e = s.IndexOf("]"c, i)
                If e < 0 Then e = n
                t = New Tok(TK.Word, s.Substring(i + 1, Math.Max(0, e - i - 1)), True) : i = e + 1
            ElseIf c = """"c Then
                ' Double quotes always make an identifier here, which SQL Server does only while
                ' QUOTED_IDENTIFIER is ON.
                t = New Tok(TK.Word, ReadQuoted(s, i, """"c), True)
            ElseIf c = "@"c OrElse c = "#"c OrElse Char.IsLetter(c) OrElse c = "_"c Then
                i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(s(i)) OrElse s(i) = "_"c OrElse s(i) = "@"c OrElse s(i) = "#"c OrElse s(i) = "$"c) : i += 1 : End While
                Dim w = s.Substring(st, i - st)
                t = New Tok(If(c = "@"c, TK.Var, TK.Word), w)
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                If c = "0"c AndAlso i + 1 < n AndAlso (s(i + 1) = "x"c OrElse s(i + 1) = "X"c) Then
                    i += 2
                    While i < n AndAlso Uri.IsHexDigit(s(i)) : i += 1 : End While
                Else
                    While i < n AndAlso (Char.IsDigit(s(i)) OrElse s(i) = "."c) : i += 1 : End While
                    If i < n AndAlso (s(i) = "e"c OrElse s(i) = "E"c) Then
                        i += 1
                        If i < n AndAlso (s(i) = "+"c OrElse s(i) = "-"c) Then i += 1
                        While i < n AndAlso Char.IsDigit(s(i)) : i += 1 : End While
                    End If
                End If
                t = New Tok(TK.Num, s.Substring(st, i - st))
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                If Ops.Contains(two) Then
                    t = New Tok(TK.Op, two) : i += 2
                Else
                    t = New Tok(TK.Op, c.ToString()) : i += 1
                End If
            End If
            t.Pos = st : t.EndPos = i
            r.Add(t)
        End While
        Return r
    End Function

    Private Function ReadQuoted(s As String, ByRef i As Integer, q As Char) As String
        Dim sb As New StringBuilder()
        i += 1
        While i < s.Length
            If s(i) = q Then
                If i + 1 < s.Length AndAlso s(i + 1) = q Then
                    sb.Append(q) : i += 2 : Continue While
                End If
                i += 1 : Return sb.ToString()
            End If
            sb.Append(s(i)) : i += 1
        End While
        Throw New SqlError(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
    End Function

    ''' <summary>Joins tokens into SQLite text.</summary>
    Public Function Join(ts As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder(), prev As Tok = Nothing
        For Each t In ts
            If prev IsNot Nothing AndAlso Not t.Is_(".") AndAlso Not prev.Is_(".") AndAlso Not t.Is_(",") AndAlso Not t.Is_(")") AndAlso Not prev.Is_("(") Then sb.Append(" "c)
            sb.Append(t.Sql())
            prev = t
        Next
        Return sb.ToString()
    End Function

    ''' <summary>Index of the token closing the parenthesis opened at i.</summary>
    Public Function Close(ts As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To ts.Count - 1
            If ts(j).Is_("(") Then d += 1
            If ts(j).Is_(")") Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Throw New SqlError(102, "Incorrect syntax: missing ')'.")
    End Function

    ''' <summary>Splits ts(a..b-1) at commas of depth 0.</summary>
    Public Function SplitCommas(ts As List(Of Tok), a As Integer, b As Integer) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok)), cur As New List(Of Tok), d = 0
        For j = a To b - 1
            Dim t = ts(j)
            If t.Is_("(") Then d += 1
            If t.Is_(")") Then d -= 1
            If d = 0 AndAlso t.Is_(",") Then
                r.Add(cur) : cur = New List(Of Tok)
            Else
                cur.Add(t)
            End If
        Next
        If cur.Count > 0 OrElse r.Count > 0 Then r.Add(cur)
        Return r
    End Function
End Module

''' <summary>An error reported to the client as an ERROR token.</summary>
Public Class SqlError
    Inherits Exception
    Public Number As Integer
    Public Sub New(num As Integer, msg As String)
        MyBase.New(msg)
        Number = num
    End Sub
End Class
