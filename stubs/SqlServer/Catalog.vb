' Stand-in for SQL Server (TDS on 127.0.0.1, T-SQL subset run on SQLite), used because SQL Server can't be had on these machines.
' Declared T-SQL types, the catalogue of CREATE TABLE declarations and stored procedures, and value conversions.
Imports System.Globalization

''' <summary>A T-SQL type as declared: Kind is int, smallint, tinyint, bigint, bit, float, money, decimal, datetime or nvarchar.</summary>
Public Class SqlT
    Public Kind As String, Len As Integer = 4000, Prec As Integer = 18, Scale As Integer = 0

    Public Sub New(k As String, Optional l As Integer = 4000, Optional p As Integer = 18, Optional s As Integer = 0)
        Kind = k : Len = l : Prec = p : Scale = s
    End Sub

    Public ReadOnly Property IsInt As Boolean
        Get
            Return Kind = "int" OrElse Kind = "smallint" OrElse Kind = "tinyint" OrElse Kind = "bigint" OrElse Kind = "bit"
        End Get
    End Property
    Public ReadOnly Property IsText As Boolean
        Get
            Return Kind = "nvarchar"
        End Get
    End Property

    ''' <summary>Reads a type at ts(i) (name plus optional (n|max[, s])), moving i past it.</summary>
    Public Shared Function Read(ts As List(Of Tok), ByRef i As Integer) As SqlT
        Dim name = ts(i).Text.ToLowerInvariant() : i += 1
        If name = "double" AndAlso i < ts.Count AndAlso ts(i).KW = "PRECISION" Then i += 1
        Dim a As New List(Of Integer)
        If i < ts.Count AndAlso ts(i).Is_("(") Then
            Dim e = Close(ts, i)
            For Each part In SplitCommas(ts, i + 1, e)
                a.Add(If(part.Count = 1 AndAlso part(0).KW = "MAX", -1, CInt(Val(Join(part)))))
            Next
            i = e + 1
        End If
        Select Case name
            Case "int", "integer", "smallint", "tinyint", "bigint", "bit" : Return New SqlT(If(name = "integer", "int", name))
            Case "float", "real", "double" : Return New SqlT("float")
            Case "money", "smallmoney" : Return New SqlT("money", , 19, 4)
            Case "decimal", "numeric", "dec" : Return New SqlT("decimal", , If(a.Count > 0, a(0), 18), If(a.Count > 1, a(1), 0))
            ' date and datetime2 become datetime, so a date value keeps its time of day, unlike
            ' SQL Server's date type, which holds none.
            Case "datetime", "smalldatetime", "date", "datetime2" : Return New SqlT("datetime")
            Case "nvarchar", "varchar", "nchar", "char", "sysname", "character"
                ' A char or nchar with no length gets 1 and a varchar or nvarchar gets 30 in every
                ' context, whereas SQL Server gives 1 in declarations and 30 only in CAST and
                ' CONVERT.
                Return New SqlT("nvarchar", If(name = "sysname", 128, If(a.Count > 0, a(0), If(name.EndsWith("char") AndAlso name.Length <= 5, 1, 30))))
            Case "ntext", "text", "xml" : Return New SqlT("nvarchar", -1)
            ' A uniqueidentifier is plain nvarchar(36) here, so a malformed value is accepted,
            ' whereas SQL Server rejects it.
            Case "uniqueidentifier" : Return New SqlT("nvarchar", 36)
        End Select
        Throw New SqlError(2715, "Column, parameter, or variable: cannot find data type " & name & ".")
    End Function

    ''' <summary>SQLite column type for this declaration.</summary>
    Public Function Affinity() As String
        If IsInt Then Return "INTEGER"
        If Kind = "nvarchar" Then Return "TEXT COLLATE NOCASE"
        If Kind = "datetime" Then Return "TEXT"
        Return "REAL"
    End Function

    ''' <summary>Converts a value to the form kept in SQLite / in a variable of this type (Long, Double, String or DBNull).</summary>
    Public Function Store(v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        Try
            If Kind = "bit" Then
                If TypeOf v Is String Then
                    Dim s = CStr(v).Trim().ToLowerInvariant()
                    If s = "true" Then Return 1L
                    If s = "false" Then Return 0L
                End If
                Return If(ToDbl(v) <> 0, 1L, 0L)
            End If
            If IsInt Then
                Dim d = ToDbl(v)
                ' '1.5' becomes 1 and tinyint 300 stays 300 here, whereas SQL Server rejects '1.5'
                ' for an integer type and raises an overflow error for out-of-range values.
                Return CLng(Math.Truncate(d))
            End If
            Select Case Kind
                Case "float" : Return ToDbl(v)
                ' money and decimal are kept as Double rounded to Scale, with Prec never checked,
                ' so they are neither exact nor overflow-checked as SQL Server's fixed-point types
                ' are.
                Case "money", "decimal" : Return CDbl(Math.Round(CDec(ToDbl(v)), Scale, MidpointRounding.AwayFromZero))
                Case "datetime" : Return DateText(ToDate(v))
            End Select
            Dim t = TextOf(v)
            Return If(Len > 0 AndAlso t.Length > Len, t.Substring(0, Len), t)
        Catch ex As SqlError
            Throw
        Catch ex As Exception
            Throw New SqlError(245, "Conversion failed when converting the value '" & TextOf(v) & "' to data type " & Kind & ".")
        End Try
    End Function

    Public Shared Function ToDbl(v As Object) As Double
        If TypeOf v Is String Then
            Dim s = CStr(v).Trim()
            If s = "" Then Return 0
            Return Double.Parse(s, NumberStyles.Float, CultureInfo.InvariantCulture)
        End If
        If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
        If TypeOf v Is DateTime Then Return (CDate(v) - Epoch).TotalDays
        Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
    End Function

    Public Shared ReadOnly Epoch As New DateTime(1900, 1, 1)

    Public Shared Function ToDate(v As Object) As DateTime
        If TypeOf v Is DateTime Then Return CDate(v)
        If TypeOf v Is String Then
            Dim s = CStr(v).Trim(), d As DateTime
            If s = "" Then Return Epoch
            If DateTime.TryParseExact(s, {"yyyyMMdd", "yyyyMMdd HH:mm:ss"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            If DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
        End If
        Return Epoch.AddDays(ToDbl(v))
    End Function

    Public Shared Function DateText(d As DateTime) As String
        ' Milliseconds are kept as given, whereas SQL Server's datetime rounds them to .000, .003
        ' or .007.
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
    End Function

    Public Shared Function TextOf(v As Object) As String
        If TypeOf v Is Double Then
            Dim d = CDbl(v)
            Return If(d = Math.Floor(d) AndAlso Math.Abs(d) < 1.0E+15, d.ToString("0", CultureInfo.InvariantCulture), d.ToString("R", CultureInfo.InvariantCulture))
        End If
        If TypeOf v Is DateTime Then Return DateText(CDate(v))
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Whether a string literal reads as a date (for normalising literals compared with datetime columns).</summary>
    Public Shared Function LooksLikeDate(s As String) As Boolean
        If s.Length < 6 OrElse Not Char.IsDigit(s(0)) Then Return False
        Try
            ToDate(s) : Return s.Contains("-"c) OrElse s.Contains("/"c) OrElse s.Length = 8
        Catch
            Return False
        End Try
    End Function
End Class

Public Class Col
    Public Name As String, T As SqlT, Identity As Boolean, Nullable As Boolean = True
End Class

Public Class Table
    Public Name As String, Cols As New List(Of Col)
    Public Function Find(n As String) As Col
        Return Cols.Find(Function(c) String.Equals(c.Name, n, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

Public Class ProcParam
    Public Name As String, T As SqlT, Def As List(Of Tok), Output As Boolean
End Class

Public Class Proc
    Public Name As String, Params As New List(Of ProcParam), Body As List(Of Stmt)
End Class

''' <summary>Tables and procedures of the database (shared by all sessions).</summary>
Public Module Catalog
    Public ReadOnly Tables As New Dictionary(Of String, Table)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Procs As New Dictionary(Of String, Proc)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Lock As New Object()

    Public Function FindTable(name As String) As Table
        SyncLock Lock
            Dim t As Table = Nothing
            Tables.TryGetValue(name, t)
            Return t
        End SyncLock
    End Function

    Public Function FindProc(name As String) As Proc
        SyncLock Lock
            Dim p As Proc = Nothing
            Procs.TryGetValue(name, p)
            Return p
        End SyncLock
    End Function

    ''' <summary>Object name at ts(i) with any [dbo]. prefix dropped; moves i past it.</summary>
    Public Function ReadName(ts As List(Of Tok), ByRef i As Integer) As String
        Dim n = ts(i).Text : i += 1
        While i + 1 < ts.Count AndAlso ts(i).Is_(".") AndAlso ts(i + 1).IsName
            n = ts(i + 1).Text : i += 2
        End While
        Return n
    End Function

    ''' <summary>CREATE TABLE name (...) (tokens after CREATE TABLE): records the declaration, returns the SQLite DDL.</summary>
    Public Function CreateTable(ts As List(Of Tok)) As List(Of String)
        Dim i = 0, tb As New Table With {.Name = ReadName(ts, i)}
        If i >= ts.Count OrElse Not ts(i).Is_("(") Then Throw New SqlError(102, "Incorrect syntax near '" & tb.Name & "'.")
        Dim defs As New List(Of String), extra As New List(Of String), pkCols As List(Of String) = Nothing, e = Close(ts, i)
        For Each part In SplitCommas(ts, i + 1, e)
            Dim kw = part(0).KW
            ' Table-level FOREIGN KEY and CHECK constraints are dropped here, as are column-level
            ' REFERENCES and CHECK below, so none is enforced, unlike SQL Server.
            If kw = "CONSTRAINT" OrElse kw = "PRIMARY" OrElse kw = "UNIQUE" OrElse kw = "FOREIGN" OrElse kw = "CHECK" Then
                Dim k = If(kw = "CONSTRAINT", 2, 0)
                Dim pk = part(k).KW
                If pk = "PRIMARY" OrElse pk = "UNIQUE" Then
                    Dim p = part.FindIndex(Function(t) t.Is_("("))
                    Dim names = part.GetRange(p, Close(part, p) - p).Where(Function(t) t.IsName AndAlso t.KW <> "ASC" AndAlso t.KW <> "DESC").Select(Function(t) t.Text).ToList()
                    If pk = "PRIMARY" Then pkCols = names Else extra.Add("UNIQUE (" & String.Join(", ", names.Select(AddressOf Q)) & ")")
                End If
                Continue For
            End If
            Dim j = 1, c As New Col With {.Name = part(0).Text}
            c.T = SqlT.Read(part, j)
            Dim sb As New Text.StringBuilder(Q(part(0).Text) & " " & c.T.Affinity())
            While j < part.Count
                Select Case part(j).KW
                    Case "IDENTITY"
                        ' IDENTITY seed and increment are skipped and SQLite AUTOINCREMENT numbers
                        ' from 1 by 1; the column also becomes the primary key, so a declared key
                        ' on other columns turns into UNIQUE, unlike SQL Server.
                        c.Identity = True : c.Nullable = False : j += 1
                        If j < part.Count AndAlso part(j).Is_("(") Then j = Close(part, j) + 1
                        sb.Replace(" PRIMARY KEY", "").Append(" PRIMARY KEY AUTOINCREMENT")
                    Case "NOT"
                        If part(j + 1).KW = "NULL" Then c.Nullable = False : sb.Append(" NOT NULL")
                        j += 2
                    Case "PRIMARY"
                        c.Nullable = False : j += 2
                        If Not c.Identity Then sb.Append(" PRIMARY KEY")
                    Case "UNIQUE" : sb.Append(" UNIQUE") : j += 1
                    Case "DEFAULT"
                        j += 1
                        Dim st = j
                        If part(j).Is_("(") Then
                            j = Close(part, j) + 1
                        Else
                            If part(j).Is_("-") Then j += 1
                            j += 1
                            If j < part.Count AndAlso part(j).Is_("(") Then j = Close(part, j) + 1
                        End If
                        Dim dv = part.GetRange(st, j - st)
                        If c.T.Kind = "datetime" AndAlso dv.Count = 1 AndAlso dv(0).Kind = TK.Str Then dv(0) = New Tok(TK.Str, CStr(c.T.Store(dv(0).Text)))
                        sb.Append(" DEFAULT (" & Translator.Expr(dv, Nothing) & ")")
                    Case "REFERENCES"
                        j += 2
                        If j < part.Count AndAlso part(j).Is_("(") Then j = Close(part, j) + 1
                    Case "CHECK"
                        j = Close(part, j + 1) + 1
                    Case Else : j += 1   ' NULL, CONSTRAINT name, CLUSTERED, COLLATE x, ...
                End Select
            End While
            tb.Cols.Add(c)
            defs.Add(sb.ToString())
        Next
        If pkCols IsNot Nothing Then
            For Each c In tb.Cols.Where(Function(x) pkCols.Contains(x.Name, StringComparer.OrdinalIgnoreCase))
                c.Nullable = False
            Next
            Dim ident = tb.Cols.Any(Function(c) c.Identity)
            If Not (ident AndAlso pkCols.Count = 1 AndAlso tb.Find(pkCols(0)).Identity) Then extra.Add(If(ident, "UNIQUE (", "PRIMARY KEY (") & String.Join(", ", pkCols.Select(AddressOf Q)) & ")")
        End If
        defs.AddRange(extra)
        Dim sql As New List(Of String) From {"CREATE TABLE " & Q(tb.Name) & " (" & String.Join(", ", defs) & ")"}
        ' SQL Server keeps bit columns 0/1 and datetime columns as dates: normalise whatever was stored.
        Dim fix = tb.Cols.Where(Function(c) c.T.Kind = "bit" OrElse c.T.Kind = "datetime").Select(Function(c) Q(c.Name) & " = " & If(c.T.Kind = "bit", "__bit(", "__dt(") & Q(c.Name) & ")").ToList()
        If fix.Count > 0 Then
            Dim qt = Q(tb.Name)
            For Each ev In {"INSERT", "UPDATE"}
                sql.Add($"CREATE TRIGGER ""{tb.Name}__{ev}"" AFTER {ev} ON {qt} BEGIN UPDATE {qt} SET {String.Join(", ", fix)} WHERE rowid = NEW.rowid; END")
            Next
        End If
        SyncLock Lock
            Tables(tb.Name) = tb
        End SyncLock
        Return sql
    End Function

    Public Function Q(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function
End Module
