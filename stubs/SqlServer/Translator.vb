' Turns the T-SQL that MelneRen and its src/Database scripts use into PostgreSQL. The work is done
' on a "protected" copy of the text, in which string literals and [bracketed] or "quoted" names
' stand as placeholders (\x01 n \x02), so that rewriting never touches their insides. Helper
' functions and operators (getdate, datediff, dateadd, tsql_varchar, text + text, timestamp + int)
' are made in PostgreSQL at start (Program.vb).

' One statement ready for PostgreSQL.
Public Class PgStatement
    Public Kind As String = "sql"            ' sql, noop, procdef, dropproc
    Public Sql As String = ""                ' PostgreSQL text, parameters as $1..$n
    Public Params As New List(Of String)     ' the T-SQL parameter (@name) behind each $n
    Public Verb As String = ""               ' first word, lower case
    Public Proc As StoredProc
End Class

' A CREATE PROCEDURE kept as its body, run with its parameters when called.
Public Class StoredProc
    Public Name As String
    Public ParamNames As New List(Of String)
    Public Body As String
End Class

Public Class Translator

    Public Shared ReadOnly Procedures As New Concurrent.ConcurrentDictionary(Of String, StoredProc)(StringComparer.OrdinalIgnoreCase)

    Private Const CI As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
    Private ReadOnly saved As New List(Of String)

    ' Splits a batch into statements and translates each; known holds the batch's parameter names.
    Public Shared Function Translate(tsql As String, known As IEnumerable(Of String)) As List(Of PgStatement)
        Dim tr As New Translator()
        Dim names As New HashSet(Of String)(known, StringComparer.OrdinalIgnoreCase)
        Dim result As New List(Of PgStatement)
        For Each s In SplitStatements(tr.Protect(tsql))
            Dim st = tr.TranslateStatement(s, names)
            If st IsNot Nothing Then result.Add(st)
        Next
        Return result
    End Function

    ' The text of a statement as it was (placeholders put back), for messages.
    Public Function Restore(s As String) As String
        Return Regex.Replace(s, "\x01(\d+)\x02", Function(m) saved(CInt(m.Groups(1).Value)))
    End Function

    Private Function Hold(text As String) As String
        saved.Add(text)
        Return ChrW(1) & (saved.Count - 1).ToString() & ChrW(2)
    End Function

    ' Drops comments; strings become placeholders; [x] and "x" become placeholders for "x" in
    ' lower case (PostgreSQL folds unquoted names to lower case too); [dbo]. and ON [PRIMARY] go.
    Private Function Protect(sql As String) As String
        sql = Regex.Replace(sql, "\b(TEXTIMAGE_ON|ON)\s*\[PRIMARY\]", "", CI)
        Dim sb As New StringBuilder()
        Dim i = 0, n = sql.Length
        While i < n
            Dim c = sql(i)
            Dim nx = If(i + 1 < n, sql(i + 1), ChrW(0))
            If c = "-"c AndAlso nx = "-"c Then
                While i < n AndAlso sql(i) <> ChrW(10)
                    i += 1
                End While
            ElseIf c = "/"c AndAlso nx = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2)
                sb.Append(" "c)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c AndAlso (i = 0 OrElse Not (Char.IsLetterOrDigit(sql(i - 1)) OrElse sql(i - 1) = "_"c))) Then
                If c <> "'"c Then i += 1
                Dim j = i + 1
                Do
                    Dim q = sql.IndexOf("'"c, j)
                    If q < 0 Then
                        j = n
                        Exit Do
                    End If
                    j = q + 1
                    If j < n AndAlso sql(j) = "'"c Then j += 1 Else Exit Do
                Loop
                sb.Append(Hold(sql.Substring(i, j - i)))
                i = j
            ElseIf c = "["c OrElse c = """"c Then
                Dim e = sql.IndexOf(If(c = "["c, "]"c, """"c), i + 1)
                If e < 0 Then e = n
                Dim name = sql.Substring(i + 1, Math.Max(0, e - i - 1))
                i = e + 1
                If name.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso i < n AndAlso sql(i) = "."c Then
                    i += 1
                Else
                    sb.Append(Hold("""" & name.ToLowerInvariant().Replace("""", """""") & """"))
                End If
            Else
                sb.Append(c)
                i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    ' Statements end at ';' or where a line starts a new statement (T-SQL needs no ';').
    ' CREATE PROCEDURE / VIEW takes the rest of the batch, as T-SQL demands.
    Private Shared Function SplitStatements(p As String) As List(Of String)
        Dim result As New List(Of String)
        Dim cur As New StringBuilder()
        Dim depth = 0
        Dim i = 0
        While i < p.Length
            If cur.ToString().Trim() = "" AndAlso Regex.IsMatch(p.Substring(i), "^\s*(create|alter)\s+(or\s+alter\s+)?(proc|procedure|view|function|trigger)\b", CI) Then
                cur.Append(p.Substring(i))
                Exit While
            End If
            Dim c = p(i)
            If c = "("c Then depth += 1
            If c = ")"c Then depth -= 1
            If c = ";"c AndAlso depth = 0 Then
                result.Add(cur.ToString())
                cur.Clear()
            ElseIf c = ChrW(10) AndAlso depth = 0 Then
                cur.Append(c)
                Dim w = Regex.Match(p.Substring(i + 1), "^\s*([A-Za-z_]+)").Groups(1).Value.ToLowerInvariant()
                If w <> "" AndAlso StartsNew(cur.ToString(), w) Then
                    result.Add(cur.ToString())
                    cur.Clear()
                End If
            Else
                cur.Append(c)
            End If
            i += 1
        End While
        result.Add(cur.ToString())
        Return result.Where(Function(s) s.Trim() <> "").ToList()
    End Function

    Private Shared Function StartsNew(cur As String, word As String) As Boolean
        Dim first = Regex.Match(cur, "^\s*(\w+)").Groups(1).Value.ToLowerInvariant()
        If first = "" Then Return False
        Select Case word
            Case "insert", "update", "delete", "create", "drop", "alter", "exec", "execute", "truncate", "use", "print", "declare"
                Return True
            Case "set"
                Return first <> "update"
            Case "select"
                If first = "insert" AndAlso Not Regex.IsMatch(cur, "\bvalues\b", CI) Then Return False
                If first = "with" Then Return False
                Return Not Regex.IsMatch(cur, "\b(union|all|except|intersect)\s*$", CI)
        End Select
        Return False
    End Function

    Private Function TranslateStatement(s As String, known As HashSet(Of String)) As PgStatement
        Dim t = s.Trim().TrimEnd(";"c).Trim()
        If t = "" Then Return Nothing
        Dim st As New PgStatement With {.Verb = Regex.Match(t, "^\w+").Value.ToLowerInvariant()}

        ' Identity values given while IDENTITY_INSERT was on: move the sequence past them.
        Dim m = Regex.Match(t, "^set\s+identity_insert\s+(?<name>\S+)\s+off$", CI)
        If m.Success Then
            st.Sql = "CALL tsql_identity_sync('" & ProcName(Restore(m.Groups("name").Value)).Replace("'", "") & "')"
            Return st
        End If
        ' SET options, USE, PRINT and BEGIN/COMMIT TRAN do nothing here, whereas SQL Server would
        ' change the session option, switch database, send the message, or open and commit a
        ' transaction.
        If Regex.IsMatch(t, "^(set\s+\w|use\s|print\b|(begin|commit)\s+tran)", CI) Then
            st.Kind = "noop"
            Return st
        End If
        m = Regex.Match(t, "^(create|alter)\s+(or\s+alter\s+)?proc(edure)?\s+(?<name>[^\s(]+)(?<params>.*?)\bAS\b(?<body>.*)$", CI)
        If m.Success Then
            st.Kind = "procdef"
            st.Proc = New StoredProc With {.Name = ProcName(Restore(m.Groups("name").Value))}
            For Each pm As Match In Regex.Matches(m.Groups("params").Value, "@\w+")
                st.Proc.ParamNames.Add(pm.Value)
            Next
            Dim body = m.Groups("body").Value.Trim()
            Dim be = Regex.Match(body, "^BEGIN\b(.*)\bEND$", CI)
            If be.Success Then body = be.Groups(1).Value
            st.Proc.Body = Restore(body)
            Return st
        End If
        m = Regex.Match(t, "^drop\s+proc(edure)?\s+(if\s+exists\s+)?(?<name>\S+)$", CI)
        If m.Success Then
            st.Kind = "dropproc"
            st.Proc = New StoredProc With {.Name = ProcName(Restore(m.Groups("name").Value))}
            Return st
        End If

        t = Regex.Replace(t, "\b(\w+\.)?dbo\.", "", CI)
        If Regex.IsMatch(t, "^create\s+table\b", CI) Then
            t = CreateTable(t)
        Else
            t = General(t)
        End If

        ' @name -> $n, for the parameters that the batch or procedure has.
        t = Regex.Replace(t, "(?<![@\w])@\w+", Function(pm)
                                                   If Not known.Contains(pm.Value) Then Return pm.Value
                                                   Dim k = st.Params.FindIndex(Function(x) x.Equals(pm.Value, StringComparison.OrdinalIgnoreCase))
                                                   If k < 0 Then
                                                       st.Params.Add(pm.Value)
                                                       k = st.Params.Count - 1
                                                   End If
                                                   Return "$" & (k + 1).ToString()
                                               End Function)
        st.Sql = Restore(t)
        Return st
    End Function

    Public Shared Function ProcName(name As String) As String
        name = name.Replace("""", "").Replace("[", "").Replace("]", "")
        Return Regex.Replace(name, "^(\w+\.)?dbo\.", "", RegexOptions.IgnoreCase)
    End Function

    Private Function General(t As String) As String
        t = Regex.Replace(t, "^insert\s+(?!into\b)", "INSERT INTO ", CI)
        t = Regex.Replace(t, "\bisnull\s*\(", "coalesce(", CI)
        t = Regex.Replace(t, "\b(datediff|dateadd)\s*\(\s*(\w+)\s*,", Function(m) m.Groups(1).Value & "('" & DatePart(m.Groups(2).Value) & "',", CI)
        t = RewriteCalls(t, "convert", AddressOf RewriteConvert)
        t = RewriteCalls(t, "cast", AddressOf RewriteCast)
        t = Collations(t)
        ' SQL Server's UNION sorts to drop duplicates; lists such as "0, --- Select ---" rely on it.
        If Regex.IsMatch(t, "^select\b", CI) AndAlso Regex.IsMatch(t, "\bunion\s+(?!all\b)", CI) AndAlso Not Regex.IsMatch(t, "\border\s+by\b", CI) Then
            t &= " ORDER BY 1"
        End If
        Dim top = Regex.Match(t, "^((create\s+view\s+\S+\s+as\s+)?select\s+(distinct\s+)?)top\s*\(?\s*(\d+)\s*\)?\s*(percent\b)?", CI)
        If top.Success Then
            t = top.Groups(1).Value & t.Substring(top.Length)
            ' TOP n PERCENT loses its TOP and gets no LIMIT, so every row comes back, whereas SQL
            ' Server returns only that percentage of the rows.
            If Not top.Groups(5).Success Then t &= " LIMIT " & top.Groups(4).Value
        End If
        Return t
    End Function

    Private Shared Function Collations(t As String) As String
        Return Regex.Replace(t, "\bcollate\s+(\w+)", Function(m) "COLLATE " & If(m.Groups(1).Value.ToUpperInvariant().Contains("_CS"), """C""", "ci"), CI)
    End Function

    Private Shared Function DatePart(p As String) As String
        Select Case p.ToLowerInvariant()
            Case "yy", "yyyy", "year" : Return "year"
            Case "qq", "q", "quarter" : Return "quarter"
            Case "mm", "m", "month" : Return "month"
            Case "wk", "ww", "week" : Return "week"
            Case "hh", "hour" : Return "hour"
            Case "mi", "n", "minute" : Return "minute"
            Case "ss", "s", "second" : Return "second"
            Case "ms", "millisecond" : Return "millisecond"
            ' Other parts, such as microsecond, nanosecond or iso_week, also fall to day here,
            ' whereas SQL Server counts or adds in those units.
            Case Else : Return "day"   ' dd, d, day, dy, y, dayofyear, dw, weekday
        End Select
    End Function

    ' Finds each name( ... ) call, innermost and last first, and replaces it by rewrite(inside).
    Private Shared Function RewriteCalls(t As String, name As String, rewrite As Func(Of String, String)) As String
        Dim ms = Regex.Matches(t, "\b" & name & "\s*\(", CI)
        For k = ms.Count - 1 To 0 Step -1
            Dim m = ms(k)
            Dim start = m.Index + m.Length
            Dim close = CloseParen(t, start)
            If close < 0 Then Continue For
            Dim rep = rewrite(t.Substring(start, close - start))
            If rep IsNot Nothing Then t = t.Substring(0, m.Index) & rep & t.Substring(close + 1)
        Next
        Return t
    End Function

    ' Position of the ')' that closes a '(' just before start.
    Private Shared Function CloseParen(t As String, start As Integer) As Integer
        Dim depth = 1
        For i = start To t.Length - 1
            If t(i) = "("c Then depth += 1
            If t(i) = ")"c Then depth -= 1
            If depth = 0 Then Return i
        Next
        Return -1
    End Function

    Private Shared Function SplitTopLevel(s As String) As List(Of String)
        Dim parts As New List(Of String)
        Dim depth = 0, last = 0
        For i = 0 To s.Length - 1
            If s(i) = "("c Then depth += 1
            If s(i) = ")"c Then depth -= 1
            If s(i) = ","c AndAlso depth = 0 Then
                parts.Add(s.Substring(last, i - last))
                last = i + 1
            End If
        Next
        parts.Add(s.Substring(last))
        Return parts
    End Function

    Private Function RewriteCast(inner As String) As String
        Dim pos = -1, len = 0
        For Each m As Match In Regex.Matches(inner, "\s+as\s+", CI)
            If inner.Substring(0, m.Index).Count(Function(ch) ch = "("c) = inner.Substring(0, m.Index).Count(Function(ch) ch = ")"c) Then
                pos = m.Index
                len = m.Length
            End If
        Next
        If pos < 0 Then Return Nothing
        Return CastTo(inner.Substring(0, pos), inner.Substring(pos + len))
    End Function

    ' convert(type, x [, style]); style 112 and a few others give the date as text.
    Private Function RewriteConvert(inner As String) As String
        Dim args = SplitTopLevel(inner)
        If args.Count < 2 Then Return Nothing
        If args.Count > 2 Then
            Dim m = Regex.Match(Restore(args(0)).Trim(), "^n?(var)?char\s*\(\s*(\d+)\s*\)$", CI)
            Dim fmt As String = Nothing
            Select Case args(2).Trim()
                Case "112" : fmt = "YYYYMMDD"
                Case "23" : fmt = "YYYY-MM-DD"
                Case "101" : fmt = "MM/DD/YYYY"
                Case "103" : fmt = "DD/MM/YYYY"
                Case "108" : fmt = "HH24:MI:SS"
                Case "120" : fmt = "YYYY-MM-DD HH24:MI:SS"
                Case "121" : fmt = "YYYY-MM-DD HH24:MI:SS.MS"
            End Select
            If m.Success AndAlso fmt IsNot Nothing Then Return "left(to_char(" & args(1) & ", '" & fmt & "'), " & m.Groups(2).Value & ")"
        End If
        ' A style outside the seven listed, or any style whose target is not a sized character
        ' type, is dropped and a plain cast is made, whereas SQL Server applies each style it
        ' defines.
        Return CastTo(args(1), args(0))
    End Function

    ' CAST(x AS varchar(n)) goes through tsql_varchar, which writes a datetime the way SQL Server
    ' does ("Dec  5 2026  1:05PM"); other types are mapped.
    Private Function CastTo(expr As String, type As String) As String
        Dim m = Regex.Match(Restore(type).Replace("""", "").Trim(), "^n?(var)?char\s*(\(\s*(\d+|max)\s*\))?$", CI)
        If m.Success Then
            Dim len = If(m.Groups(3).Success, m.Groups(3).Value, "30")
            If len.ToLowerInvariant() = "max" Then len = "2147483647"
            Return "tsql_varchar(" & expr & ", " & len & ")"
        End If
        Return "CAST(" & expr & " AS " & MapType(type) & ")"
    End Function

    Private Function MapType(type As String) As String
        Dim s = Regex.Replace(Restore(type).Replace("""", ""), "\s+", " ").Trim().ToLowerInvariant()
        Dim m = Regex.Match(s, "^(\w+)\s*(\((.*)\))?$")
        If Not m.Success Then Return s
        Dim args = m.Groups(3).Value.Replace(" ", "")
        Select Case m.Groups(1).Value
            ' smalldatetime becomes timestamp(3) here and keeps its seconds and milliseconds,
            ' whereas SQL Server rounds a smalldatetime to the minute.
            Case "datetime", "smalldatetime" : Return "timestamp(3)"
            Case "datetime2" : Return "timestamp"
            Case "bit" : Return "boolean"
            Case "tinyint" : Return "smallint"
            Case "float" : Return "double precision"
            Case "money", "smallmoney" : Return "numeric(19,4)"
            Case "uniqueidentifier" : Return "uuid"
            Case "varbinary", "binary", "image" : Return "bytea"
            Case "text", "ntext" : Return "text"
            Case "varchar", "nvarchar"
                ' A varchar or nvarchar with no length becomes unbounded text here, whereas SQL
                ' Server gives such a column or variable a length of 1.
                Return If(args = "" OrElse args = "max", "text", "varchar(" & args & ")")
            Case "char", "nchar"
                Return If(args = "", "char(1)", "char(" & args & ")")
        End Select
        Return s
    End Function

    ' CREATE TABLE: types mapped, IDENTITY as a PostgreSQL identity, character columns compared
    ' without regard to case (SQL Server's default collation), index options dropped.
    Private Function CreateTable(t As String) As String
        Dim open = t.IndexOf("("c)
        If open < 0 Then Return t
        Dim close = CloseParen(t, open + 1)
        If close < 0 Then Return t
        Dim cols As New List(Of String)
        For Each el In SplitTopLevel(t.Substring(open + 1, close - open - 1))
            cols.Add(Column(el.Trim()))
        Next
        Return t.Substring(0, open) & "(" & String.Join(", ", cols) & ")"
    End Function

    Private Function Column(el As String) As String
        If Regex.IsMatch(el, "^(constraint|primary|unique|foreign|check|index)\b", CI) AndAlso Not Regex.IsMatch(el, "^constraint\s+\S+\s+default\b", CI) Then
            el = Regex.Replace(el, "\b(non)?clustered\b|\b(asc|desc)\b", "", CI)
            Return Regex.Replace(el, "\bwith\s*\([^)]*\)", "", CI)
        End If
        Dim m = Regex.Match(el, "^(?<name>\x01\d+\x02|\w+)\s+(?<type>(\x01\d+\x02|\w+)(\s*\([^)]*\))?)(?<rest>.*)$", RegexOptions.Singleline)
        If Not m.Success Then Return el
        Dim type = MapType(m.Groups("type").Value)
        Dim rest = m.Groups("rest").Value
        Dim id = Regex.Match(rest, "\bidentity\b\s*(\(\s*(-?\d+)\s*,\s*(-?\d+)\s*\))?", CI)
        If id.Success Then
            If type.StartsWith("numeric") OrElse type.StartsWith("decimal") Then type = "bigint"
            Dim gen = "GENERATED BY DEFAULT AS IDENTITY"
            If id.Groups(1).Success Then gen &= " (START WITH " & id.Groups(2).Value & " INCREMENT BY " & id.Groups(3).Value & ")"
            rest = rest.Substring(0, id.Index) & gen & rest.Substring(id.Index + id.Length)
        End If
        rest = Regex.Replace(rest, "\b(non)?clustered\b|\bnot\s+for\s+replication\b|\browguidcol\b|\bsparse\b", "", CI)
        rest = Collations(rest)
        If Regex.IsMatch(type, "^(varchar|char|text)\b") AndAlso Not Regex.IsMatch(rest, "\bcollate\b", CI) Then type &= " COLLATE ci"
        Return m.Groups("name").Value & " " & type & " " & General(rest.Trim())
    End Function

End Class
