' Stand-in for SQL Server's T-SQL dialect: rewrites the T-SQL the product sends into MariaDB's
' (sql_mode=MSSQL). String literals are masked first (\x01n\x02), so the rules see only code.
Public Module TSql
    Private Const O As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
    Private Function R(p As String) As Regex
        Return New Regex(p, O)
    End Function

    ' Plain textual rules over the masked batch, in order.
    Private ReadOnly Rules As (Regex, String)() = {
        (R("(\[dbo\]|\bdbo)\s*\.\s*"), ""),
        (R("(\bwith\s*)?\(\s*nolock\s*\)"), ""),
        (R("@@identity\b"), "LAST_INSERT_ID()"),
        (R("\bgetdate\s*\(\s*\)"), "NOW()"),
        (R("\bisnull\s*\("), "IFNULL("),
        (R("\bdateadd\s*\(\s*(\w+)\s*,"), "TIMESTAMPADD($1,"),
        (R("\bdatediff\s*\(\s*(?!d(ay|d)?\s*,)(\w+)\s*,"), "TIMESTAMPDIFF($2,"),
        (R("\bas\s+n?varchar\b\s*(\(\s*max\s*\))?"), "AS CHAR"),
        (R("\bas\s+money\b"), "AS DECIMAL(19,4)"),
        (R("\bdatepart\s*\(\s*(weekday|dw)\s*,"), "1 + WEEKDAY("), ' Russian logins count weekdays from Monday = 1
        (R("\+(?=\s*\x01)|(?<=\x02\s*)\+"), "||")}

    Private ReadOnly DateLit As Regex = R("^(\d{1,2})\.(\d{1,2})\.(\d{4})(\s+\d{1,2}:\d{2}(:\d{2}(\.\d+)?)?)?$")
    Private ReadOnly PackedDateTime As Regex = R("^(\d{4})(\d{2})(\d{2})(\s+\d{1,2}:\d{2}(:\d{2}(\.\d+)?)?)$") ' yyyyMMdd hh:mm:ss, which SQL Server reads in any language
    Private ReadOnly XmlValue As Regex = R("([\w\]\[.]+)\.value\s*\(\s*\x01(\d+)\x02\s*,\s*\x01(\d+)\x02\s*\)")
    Private ReadOnly DayDiff As Regex = R("\bdatediff\s*\(\s*d(ay|d)?\s*,")
    Private ReadOnly Token As Regex = R("\x01\d+\x02|\[[^\]]*\]|[@#]*\w+|[();]")
    Private ReadOnly TableVar As Regex = R("^declare\s+(@\w+)\s+(?:as\s+)?\[?(\w+)\]?\s*$")
    Private ReadOnly Scalars As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "int", "bigint", "smallint", "tinyint", "bit", "money", "decimal", "numeric", "float", "real", "date", "datetime", "time",
        "varchar", "nvarchar", "char", "nchar", "text", "ntext", "uniqueidentifier", "xml"}
    Private ReadOnly Pivot As Regex = R("\bfrom\s+\[?(\w+)\]?\s+pivot\s*\(\s*(\w+)\s*\(\s*\[?(\w+)\]?\s*\)\s*for\s+\[?(\w+)\]?\s+in\s*\(([^)]*)\)\s*\)\s*(?:as\s+)?(\w+)")
    Private ReadOnly Top As Regex = R("\bselect\s+(distinct\s+)?top\s*\(?\s*(\d+)\s*\)?\s*")
    Private ReadOnly StartWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "SET", "INSERT", "UPDATE", "DELETE", "EXEC", "EXECUTE", "DECLARE", "THROW", "IF", "ELSE", "BEGIN", "END", "PRINT", "ALTER", "RETURN"}

    ''' <summary>procParams gives a procedure's parameter names in declared order (or Nothing).</summary>
    Public Function Rewrite(sql As String, Optional procParams As Func(Of String, IList(Of String)) = Nothing) As String
        If String.IsNullOrWhiteSpace(sql) Then Return sql
        Dim lits As New List(Of String)
        Dim s = Mask(sql, lits)
        s = XmlValue.Replace(s, Function(m)
                                    Dim i = CInt(m.Groups(2).Value)
                                    lits(i) = "'/" & Regex.Replace(lits(i).Trim("'"c).TrimStart("/"c), "^\((.*)\)(\[\d+\])$", "$1$2") & "'"
                                    ' A missing node is NULL, as in SQL Server, an empty one ''; an 'int' is a number.
                                    lits.Add("'count(" & lits(i).Trim("'"c) & ")'")
                                    Dim v = $"CASE WHEN ExtractValue({m.Groups(1).Value}, {ChrW(1)}{lits.Count - 1}{ChrW(2)}) > 0 THEN ExtractValue({m.Groups(1).Value}, {ChrW(1)}{i}{ChrW(2)}) END"
                                    Return If(lits(CInt(m.Groups(3).Value)).ToLower() = "'int'", "CAST(" & v & " AS SIGNED)", v)
                                End Function)
        ' Unlike SQL Server, @@identity becomes LAST_INSERT_ID(), which after a multi-row insert
        ' gives the first generated id rather than the last; getdate() becomes NOW(), without
        ' fractional seconds; and with (nolock) dropped, other transactions' uncommitted rows are
        ' no longer read.
        For Each rule In Rules
            ' Also unlike SQL Server, datediff in a unit other than day becomes TIMESTAMPDIFF,
            ' which counts whole units elapsed, not boundaries crossed: from the last day of one
            ' month to the first of the next it gives 0 months, where SQL Server gives 1. A cast
            ' as varchar with no length is not cut to 30 characters. And + turns into || only next
            ' to a literal, so + between two string columns stays an addition.
            s = rule.Item1.Replace(s, rule.Item2)
        Next
        s = SwapDayDiff(DayDiff.Replace(s, "DATEDIFF(")) ' DATEDIFF(day, a, b) -> DATEDIFF(b, a)
        Dim stmts = Split(s)
        ' A table variable (declared with a table type) is a temporary table named [@x]; a procedure
        ' it is passed to gets that name as text.
        For Each tv In stmts.Select(Function(x) TableVar.Match(x)).Where(Function(x) x.Success AndAlso Not Scalars.Contains(x.Groups(2).Value)).Select(Function(x) x.Groups(1).Value).ToList()
            stmts = stmts.Select(Function(x) If(TableVar.IsMatch(x), x, Regex.Replace(x, "(?<!\[)" & tv & "\b", If(Regex.IsMatch(x, "^exec", O), ChrW(1) & lits.Count & ChrW(2), "[" & tv & "]")))).ToList()
            lits.Add("'" & tv & "'")
        Next
        Dim i0 = 0, parts As New List(Of String)
        Dim compound = stmts.Any(Function(x) Regex.IsMatch(x, "^(IF|BEGIN)\b", O))
        While i0 < stmts.Count
            parts.Add(Block(stmts, i0, procParams))
        End While
        s = If(compound, "BEGIN NOT ATOMIC batch: BEGIN " & String.Join(" ", parts) & " END; END", String.Join(" ", parts).TrimEnd(";"c))
        Return Regex.Replace(s, "\x01(\d+)\x02", Function(m) lits(CInt(m.Groups(1).Value)))
    End Function

    ' Masks string literals (dd.MM.yyyy dates, and yyyyMMdd ones with a time, become ISO) and drops comments.
    Private Function Mask(sql As String, lits As List(Of String)) As String
        Dim sb As New Text.StringBuilder, i = 0
        While i < sql.Length
            Dim ch = sql(i)
            If ch = "'"c Then
                Dim j = i + 1
                While j < sql.Length
                    If sql(j) = "'"c Then
                        If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then j += 2 : Continue While
                        Exit While
                    End If
                    j += 1
                End While
                Dim lit = sql.Substring(i, Math.Min(j + 1, sql.Length) - i)
                Dim d = DateLit.Match(lit.Trim("'"c))
                ' Any literal of this shape becomes ISO text, even one never used as a date, which
                ' SQL Server would keep as written; as a date it is always read day first,
                ' whatever the session's date format.
                If d.Success Then lit = $"'{d.Groups(3).Value}-{d.Groups(2).Value.PadLeft(2, "0"c)}-{d.Groups(1).Value.PadLeft(2, "0"c)}{d.Groups(4).Value}'"
                Dim p = PackedDateTime.Match(lit.Trim("'"c))
                If p.Success Then lit = $"'{p.Groups(1).Value}-{p.Groups(2).Value}-{p.Groups(3).Value}{p.Groups(4).Value}'"
                sb.Append(ChrW(1)).Append(lits.Count).Append(ChrW(2))
                lits.Add(lit)
                i = j + 1
            ElseIf (ch = "N"c OrElse ch = "n"c) AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "'"c AndAlso (i = 0 OrElse Not (Char.IsLetterOrDigit(sql(i - 1)) OrElse sql(i - 1) = "_"c)) Then
                i += 1 ' N'text': MariaDB's strings are Unicode already
            ElseIf ch = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                While i < sql.Length AndAlso sql(i) <> vbLf : i += 1 : End While
                sb.Append(" "c)
            ElseIf ch = "/"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2)
                i = If(e < 0, sql.Length, e + 2)
                sb.Append(" "c)
            Else
                sb.Append(ch) : i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    Private Function SwapDayDiff(s As String) As String
        Dim at = s.IndexOf("DATEDIFF(", StringComparison.Ordinal)
        While at >= 0
            Dim a = Args(s, at + 9)
            If a.Count = 2 Then
                Dim e = ArgsEnd(s, at + 9)
                s = s.Substring(0, at + 9) & a(1) & ", " & a(0) & s.Substring(e)
            End If
            at = s.IndexOf("DATEDIFF(", at + 9, StringComparison.Ordinal)
        End While
        Return s
    End Function

    ' Top-level comma-separated arguments from position p up to the closing parenthesis.
    Private Function Args(s As String, p As Integer) As List(Of String)
        Dim l As New List(Of String), depth = 0, start = p
        For i = p To s.Length - 1
            Select Case s(i)
                Case "("c : depth += 1
                Case ")"c
                    If depth = 0 Then l.Add(s.Substring(start, i - start).Trim()) : Return l
                    depth -= 1
                Case ","c
                    If depth = 0 Then l.Add(s.Substring(start, i - start).Trim()) : start = i + 1
            End Select
        Next
        l.Add(s.Substring(start).Trim())
        Return l
    End Function
    Private Function ArgsEnd(s As String, p As Integer) As Integer
        Dim depth = 0
        For i = p To s.Length - 1
            If s(i) = "("c Then depth += 1
            If s(i) = ")"c Then
                If depth = 0 Then Return i
                depth -= 1
            End If
        Next
        Return s.Length
    End Function

    ' Splits a batch into statements: T-SQL needs no separator between them.
    Private Function Split(s As String) As List(Of String)
        Dim l As New List(Of String), start = 0, depth = 0, caseDepth = 0
        Dim kind = "", sawValues = False, sawSelect = False, sawSet = False, prev = ""
        For Each m As Match In Token.Matches(s)
            Dim w = m.Value.ToUpperInvariant()
            If w = "(" Then depth += 1
            If w = ")" Then depth -= 1
            If depth = 0 Then
                Dim cut = w = ";"
                If w = "CASE" Then
                    caseDepth += 1
                ElseIf caseDepth > 0 Then
                    If w = "END" Then caseDepth -= 1
                ElseIf StartWords.Contains(w) AndAlso kind <> "" Then
                    cut = If(w = "SELECT", Not ((kind = "INSERT" AndAlso Not sawValues AndAlso Not sawSelect) OrElse prev = "UNION" OrElse prev = "ALL"),
                            If(w = "SET", Not (kind = "UPDATE" AndAlso Not sawSet), True))
                End If
                If cut Then
                    l.Add(s.Substring(start, m.Index - start).Trim())
                    start = If(w = ";", m.Index + 1, m.Index)
                    kind = "" : sawValues = False : sawSelect = False : sawSet = False
                End If
                If w <> ";" Then
                    If kind = "" Then kind = w
                    If w = "VALUES" Then sawValues = True
                    If w = "SELECT" Then sawSelect = True
                    If w = "SET" Then sawSet = True
                    ' IF's condition and a lone BEGIN/ELSE/END end at the next statement word.
                    If kind = "IF" OrElse kind = "ELSE" OrElse kind = "BEGIN" OrElse kind = "END" Then kind = "_" & kind
                End If
            End If
            If w <> "(" AndAlso w <> ")" Then prev = w
        Next
        l.Add(s.Substring(start).Trim())
        l.RemoveAll(Function(x) x = "")
        Return l
    End Function

    ' One statement, or an IF with its body, or a BEGIN ... END block, in MariaDB's compound form.
    Private Function Block(stmts As List(Of String), ByRef i As Integer, procParams As Func(Of String, IList(Of String))) As String
        Dim st = stmts(i) : i += 1
        Dim w = Regex.Match(st, "^\w+").Value.ToUpperInvariant()
        If w = "BEGIN" Then
            Dim body As New List(Of String)
            While i < stmts.Count AndAlso Not Regex.IsMatch(stmts(i), "^END\b", O)
                body.Add(Block(stmts, i, procParams))
            End While
            i += 1
            Return String.Join(" ", body)
        ElseIf w = "IF" Then
            Dim t = "IF " & st.Substring(2).Trim() & " THEN " & If(i < stmts.Count, Block(stmts, i, procParams), "")
            If i < stmts.Count AndAlso Regex.IsMatch(stmts(i), "^ELSE$", O) Then
                i += 1 : t &= " ELSE " & Block(stmts, i, procParams)
            End If
            Return t & " END IF;"
        End If
        If w = "PRINT" Then Return "" ' messages to the client: none here
        If w = "RETURN" Then Return "LEAVE batch;" ' leaves the whole batch
        If w = "ALTER" AndAlso Regex.IsMatch(st, "\s(dis|en)able\s+trigger\s+all$", O) Then Return "" ' their triggers here stand for the product's foreign keys, which stay on
        Return Statement(st, procParams) & ";"
    End Function

    Private Function Statement(st As String, procParams As Func(Of String, IList(Of String))) As String
        Dim m = Regex.Match(st, "^exec(ute)?\s+([\w.\[\]]+)\s*(.*)$", O)
        If m.Success Then Return Exec(m.Groups(2).Value.Replace("[", "").Replace("]", ""), m.Groups(3).Value, procParams)
        m = Regex.Match(st, "^declare\s+(.*)$", O)
        If m.Success Then
            Return String.Join("; ", Args(m.Groups(1).Value & ")", 0).Select(
                Function(a)
                    Dim d = Regex.Match(a, "^(@\w+)\s+(as\s+)?\[?(\w+)\]?(\s*\([^)]*\))?\s*(=\s*(.*))?$", O)
                    ' This temporary table lasts until the connection closes, where a SQL Server
                    ' table variable lasts only for its batch.
                    If Not Scalars.Contains(d.Groups(3).Value) Then Return $"CREATE OR REPLACE TEMPORARY TABLE [{d.Groups(1).Value}] LIKE [{d.Groups(3).Value}]"
                    Return "SET " & d.Groups(1).Value & " = " & If(d.Groups(6).Success, d.Groups(6).Value, "NULL")
                End Function))
        End If
        m = Regex.Match(st, "^throw\s+(\d+)\s*,\s*(.+?)\s*,\s*\d+$", O)
        ' THROW's state argument is dropped here. MYSQL_ERRNO takes only numbers up to 65535,
        ' while THROW takes 50000 and above.
        If m.Success Then Return $"SIGNAL SQLSTATE '45000' SET MYSQL_ERRNO = {m.Groups(1).Value}, MESSAGE_TEXT = {m.Groups(2).Value}"
        If Regex.IsMatch(st, "^select\s+@\w+\s*=[^=]", O) Then st = Regex.Replace(st, "(^select\s+|,\s*)(@\w+)\s*=(?!=)", "$1$2 :=", O)
        ' FROM t pivot (AGG(x) for [c] in ([v1], ...)) as A: a temporary table [pivot_A] of t's other columns
        ' (read from the schema) with AGG(CASE WHEN c = v1 THEN x END) AS [v1] ..., grouped by them.
        Dim pv = Pivot.Match(st), pre = ""
        If pv.Success Then
            Dim g = pv.Groups, vals = g(5).Value.Split(","c).Select(Function(v) v.Trim(" []".ToCharArray()))
            pre = $"SELECT CONCAT('CREATE OR REPLACE TEMPORARY TABLE [pivot_{g(6)}] AS SELECT ', GROUP_CONCAT(COLUMN_NAME), '" &
                String.Concat(vals.Select(Function(v) $", {g(2)}(CASE WHEN {g(4)} = ''{v}'' THEN {g(3)} END) AS [{v}]")) &
                $" FROM {g(1)} GROUP BY ', GROUP_CONCAT(COLUMN_NAME)) INTO @pivot FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = '{g(1)}' AND COLUMN_NAME NOT IN ('{g(3)}', '{g(4)}'); EXECUTE IMMEDIATE @pivot; "
            st = st.Remove(pv.Index, pv.Length).Insert(pv.Index, $"FROM [pivot_{g(6)}] AS {g(6)}")
        End If
        st = Regex.Replace(st, "(\[[^\]]*\]|@?\w+)\s*([-+])=\s*(.+?)(?=\s*(,|\bwhere\b|\bfrom\b|$))", "$1 = $1 $2 ($3)", O) ' x -= y, x += y: MariaDB has no compound assignment
        st = Regex.Replace(st, "^delete\s+(?!from\b)([\w.\[\]]+)\s+(?!from\b)", "DELETE FROM $1 ", O)
        Dim t = Top.Match(st)
        While t.Success
            Dim e = ArgsEnd(st, t.Index + t.Length)
            st = st.Substring(0, e) & " LIMIT " & t.Groups(2).Value & st.Substring(e)
            st = st.Substring(0, t.Index) & "SELECT " & t.Groups(1).Value & st.Substring(t.Index + t.Length)
            t = Top.Match(st)
        End While
        Return pre & st
    End Function

    ' exec p a, b / exec p @x = a -> CALL p(a, b) with the declared order; missing ones are NULL.
    Private Function Exec(name As String, argText As String, procParams As Func(Of String, IList(Of String))) As String
        Dim a = If(argText.Trim() = "", New List(Of String), Args(argText & ")", 0))
        Dim decl = procParams?.Invoke(name)
        If decl IsNot Nothing AndAlso decl.Count > 0 Then
            Dim vals(decl.Count - 1) As String
            For k = 0 To a.Count - 1
                Dim n = Regex.Match(a(k), "^@(\w+)\s*=\s*(.*)$", O)
                Dim at = If(n.Success, decl.ToList().FindIndex(Function(x) x.Equals(n.Groups(1).Value, StringComparison.OrdinalIgnoreCase)), k)
                If at >= 0 AndAlso at < vals.Length Then vals(at) = If(n.Success, n.Groups(2).Value, a(k))
            Next
            ' SQL Server fills an omitted argument from the parameter's declared default, or fails
            ' if it has none; here it is always NULL.
            a = vals.Select(Function(v) If(v, "NULL")).ToList()
        End If
        Return "CALL " & name & "(" & String.Join(", ", a) & ")"
    End Function
End Module
