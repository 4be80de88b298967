' Stand-in for SQL Server: rewrites one T-SQL statement into SQLite's dialect.

Public Class Translator
    Private ReadOnly _database As String
    Private ReadOnly _server As ServerConfig
    Private ReadOnly _isString As Func(Of String, Boolean)

    ''' <param name="isStringVar">tells whether a variable (with its @) holds text</param>
    Public Sub New(database As String, server As ServerConfig, isStringVar As Func(Of String, Boolean))
        _database = database
        _server = server
        _isString = isStringVar
    End Sub

    ''' <summary>
    ''' DropHints removes hints in this set, so they have no effect here, whereas SQL Server applies
    ''' the locking or isolation they ask for.
    ''' </summary>
    Private Shared ReadOnly TableHints As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "NOLOCK", "UPDLOCK", "HOLDLOCK", "ROWLOCK", "READPAST", "TABLOCK", "TABLOCKX", "PAGLOCK", "XLOCK", "NOWAIT",
        "READUNCOMMITTED", "READCOMMITTED", "REPEATABLEREAD", "SERIALIZABLE", "NOEXPAND", "FASTFIRSTROW"}

    Private Shared ReadOnly Renames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ISNULL", "IFNULL"}, {"GETDATE", "dn_getdate"}, {"SYSDATETIME", "dn_getdate"}, {"LEN", "dn_len"},
        {"DATALENGTH", "length"}, {"SUBSTRING", "substr"}, {"CHARINDEX", "dn_charindex"}, {"LEFT", "dn_left"},
        {"RIGHT", "dn_right"}, {"YEAR", "dn_year"}, {"MONTH", "dn_month"}, {"DAY", "dn_day"}, {"NEWID", "dn_newid"},
        {"SCOPE_IDENTITY", "last_insert_rowid"}, {"REPLICATE", "dn_replicate"}, {"SPACE", "dn_space"},
        {"STR", "dn_str"}, {"ISNUMERIC", "dn_isnumeric"},
        {"CEILING", "dn_ceiling"}, {"FLOOR", "dn_floor"}, {"GETUTCDATE", "dn_getdate"}}

    Private Shared ReadOnly DateFuncs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "DATEADD", "DATEDIFF", "DATEPART", "DATENAME"}

    Private Shared ReadOnly StringFuncs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "LTRIM", "RTRIM", "TRIM", "UPPER", "LOWER", "substr", "SUBSTRING", "REPLACE", "dn_left", "dn_right", "TRK",
        "dn_replicate", "dn_space", "dn_str", "CONCAT", "dn_newid", "DATENAME", "dn_datename", "STUFF"}

    Public Shared Function FindClose(toks As List(Of Tok), open As Integer) As Integer
        Dim depth = 0
        For i = open To toks.Count - 1
            If toks(i).Is_("(") Then depth += 1
            If toks(i).Is_(")") Then
                depth -= 1
                If depth = 0 Then Return i
            End If
        Next
        Return toks.Count - 1
    End Function

    Public Shared Function FindOpen(toks As List(Of Tok), close As Integer) As Integer
        Dim depth = 0
        For i = close To 0 Step -1
            If toks(i).Is_(")") Then depth += 1
            If toks(i).Is_("(") Then
                depth -= 1
                If depth = 0 Then Return i
            End If
        Next
        Return 0
    End Function

    Public Function Translate(input As List(Of Tok)) As String
        Dim t As New List(Of Tok)(input)
        DropHints(t)
        ResolveNames(t)
        RewriteTop(t)
        RewriteAliases(t)
        RewriteFunctions(t)
        RewriteDateCompares(t)
        RewriteUpdateFrom(t)
        RewriteDeleteFrom(t)
        RewritePlus(t)
        CollectHints(t)
        Return Join(t)
    End Function

    ''' <summary>Types of computed result columns by alias: a CAST/CONVERT type, or "~decimal(p,s)" when the
    ''' expression works on decimal columns (so whole-number results still come back as decimals).</summary>
    Public ReadOnly Hints As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Private Shared ReadOnly ListEnds As New HashSet(Of String) From {"FROM", "WHERE", "GROUP", "ORDER", "HAVING", "UNION", "EXCEPT", "INTERSECT", "INTO", "LIMIT"}

    ''' <summary>The select-list items (start, end exclusive) of every SELECT, last SELECT first.</summary>
    Private Shared Function SelectItems(t As List(Of Tok)) As List(Of List(Of (Integer, Integer)))
        Dim all As New List(Of List(Of (Integer, Integer)))
        For i = t.Count - 1 To 0 Step -1
            If t(i).Kw <> "SELECT" Then Continue For
            Dim k = i + 1
            If k < t.Count AndAlso (t(k).Kw = "DISTINCT" OrElse t(k).Kw = "ALL") Then k += 1
            Dim items As New List(Of (Integer, Integer))
            Dim start = k
            Dim depth = 0
            While k < t.Count
                If t(k).Is_("(") Then depth += 1
                If t(k).Is_(")") Then
                    If depth = 0 Then Exit While
                    depth -= 1
                End If
                If depth = 0 AndAlso ListEnds.Contains(t(k).Kw) Then Exit While
                If depth = 0 AndAlso t(k).Is_(",") Then
                    items.Add((start, k))
                    start = k + 1
                End If
                k += 1
            End While
            If k > start Then items.Add((start, k))
            all.Add(items)
        Next
        Return all
    End Function

    ' name = expr -> expr AS name; AS 'text' -> AS "text"
    Private Sub RewriteAliases(t As List(Of Tok))
        For Each items In SelectItems(t)
            For j = items.Count - 1 To 0 Step -1
                Dim a = items(j).Item1, b = items(j).Item2
                If b - a >= 2 AndAlso t(b - 1).Kind = TokKind.Str AndAlso t(b - 2).Kw = "AS" Then
                    t(b - 1) = New Tok(TokKind.Quoted, t(b - 1).Text)
                End If
                If b - a > 2 AndAlso (t(a).IsName OrElse t(a).Kind = TokKind.Str) AndAlso t(a + 1).Is_("=") Then
                    t.Insert(b, New Tok(TokKind.Quoted, t(a).Text))
                    t.Insert(b, New Tok(TokKind.Word, "AS"))
                    t.RemoveRange(a, 2)
                End If
            Next
        Next
    End Sub

    Private Sub CollectHints(t As List(Of Tok))
        For pass = 1 To 3
            For Each items In SelectItems(t)
                For Each it In items
                    Dim a = it.Item1, b = it.Item2
                    If b - a < 2 OrElse Not t(b - 1).IsName Then Continue For
                    Dim before = t(b - 2)
                    If before.Kind = TokKind.Op AndAlso Not before.Is_(")") Then Continue For
                    Dim alias_ = t(b - 1).Text
                    Dim e = If(before.Kw = "AS", b - 2, b - 1)
                    If e <= a Then Continue For
                    Dim hint As String = Nothing
                    If t(a).Kw = "DN_CAST" AndAlso FindClose(t, a + 1) = e - 1 AndAlso t(e - 2).Kind = TokKind.Str Then
                        hint = t(e - 2).Text
                    ElseIf t(a).Kw = "DN_CONVERT" AndAlso FindClose(t, a + 1) = e - 1 Then
                        hint = t(a + 2).Text
                    ElseIf t(a).Kw = "IFNULL" AndAlso FindClose(t, a + 1) = e - 1 AndAlso t(a + 2).IsName AndAlso
                           (t(a + 3).Is_(",") OrElse (t(a + 3).Is_(".") AndAlso t(a + 5).Is_(","))) Then
                        ' ISNULL takes the type of its first argument
                        hint = _server.DeclOf(If(t(a + 3).Is_(","), t(a + 2), t(a + 4)).Text)
                    Else
                        Dim scale = -1
                        For k = a To e - 1
                            If Not t(k).IsName OrElse (k + 1 < t.Count AndAlso t(k + 1).Is_("(")) Then Continue For
                            Dim decl = _server.DeclOf(t(k).Text)
                            Dim h As String = Nothing
                            If decl IsNot Nothing AndAlso (decl.StartsWith("decimal") OrElse decl.StartsWith("numeric") OrElse decl.Contains("money")) Then
                                scale = Math.Max(scale, ScaleOf(decl))
                            ElseIf Not t(k).Text.Equals(alias_, StringComparison.OrdinalIgnoreCase) AndAlso Hints.TryGetValue(t(k).Text, h) AndAlso h.StartsWith("~") Then
                                scale = Math.Max(scale, ScaleOf(h))
                            End If
                        Next
                        If scale >= 0 Then
                            ' Precision is always 28 here, and the scale is the largest operand
                            ' scale, while SQL Server derives both from the operator:
                            ' decimal(10,2) * decimal(10,2) has scale 4 there but gets
                            ' ~decimal(28,2) here.
                            hint = "~decimal(28," & scale & ")"
                        ElseIf Enumerable.Range(a, e - a).Any(Function(k) t(k).Kw = "COUNT" AndAlso t(k + 1).Is_("(")) Then
                            hint = "int"
                        End If
                    End If
                    If hint IsNot Nothing AndAlso Not Hints.ContainsKey(alias_) Then Hints(alias_) = hint
                Next
            Next
        Next
    End Sub

    Private Shared Function ScaleOf(decl As String) As Integer
        Dim i = decl.IndexOf(","c)
        If i < 0 Then Return If(decl.Contains("money"), 4, 0)
        Dim n = 0
        Integer.TryParse(decl.Substring(i + 1).TrimEnd(")"c, " "c), n)
        Return n
    End Function

    Public Shared Function Join(t As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder()
        For Each x In t
            If sb.Length > 0 Then sb.Append(" "c)
            sb.Append(x.Sql())
        Next
        Return sb.ToString()
    End Function

    ' WITH(NOLOCK), (NOLOCK), COLLATE name
    Private Sub DropHints(t As List(Of Tok))
        Dim i = 0
        While i < t.Count
            ' A COLLATE clause is removed together with its collation name, so the named collation
            ' is not applied here, unlike in SQL Server.
            If t(i).Kw = "COLLATE" AndAlso i + 1 < t.Count Then
                t.RemoveRange(i, 2)
                Continue While
            End If
            Dim start = i
            If t(i).Kw = "WITH" AndAlso i + 1 < t.Count AndAlso t(i + 1).Is_("(") Then start = i + 1
            If t(start).Is_("(") AndAlso start + 1 < t.Count AndAlso t(start + 1).Kind = TokKind.Word AndAlso TableHints.Contains(t(start + 1).Text) Then
                Dim close = FindClose(t, start)
                Dim allHints = True
                For k = start + 1 To close - 1
                    If Not (t(k).Is_(",") OrElse (t(k).Kind = TokKind.Word AndAlso TableHints.Contains(t(k).Text))) Then allHints = False
                Next
                If allHints Then
                    t.RemoveRange(i, close - i + 1)
                    Continue While
                End If
            End If
            i += 1
        End While
    End Sub

    ' DB..T, [DB].dbo.T, dbo.T
    Private Sub ResolveNames(t As List(Of Tok))
        Dim i = 0
        While i < t.Count
            If t(i).IsName AndAlso t(i).Kind <> TokKind.Var AndAlso (i = 0 OrElse Not t(i - 1).Is_(".")) Then
                ' gather name parts
                Dim parts As New List(Of String) From {t(i).Text}
                Dim j = i + 1
                While j < t.Count AndAlso t(j).Is_(".")
                    If j + 1 < t.Count AndAlso t(j + 1).IsName Then
                        parts.Add(t(j + 1).Text)
                        j += 2
                    ElseIf j + 1 < t.Count AndAlso t(j + 1).Is_(".") Then
                        parts.Add("")
                        j += 1
                    ElseIf j + 1 < t.Count AndAlso t(j + 1).Is_("*") Then
                        Exit While
                    Else
                        Exit While
                    End If
                End While
                Dim repl As List(Of Tok) = Nothing
                If parts.Count >= 3 AndAlso _server.IsDatabase(parts(0)) AndAlso (parts(1) = "" OrElse parts(1).Equals("dbo", StringComparison.OrdinalIgnoreCase)) Then
                    repl = New List(Of Tok)
                    If Not parts(0).Equals(_database, StringComparison.OrdinalIgnoreCase) Then
                        repl.Add(New Tok(TokKind.Word, _server.CanonicalName(parts(0))))
                        repl.Add(New Tok(TokKind.Op, "."))
                    End If
                    For k = 2 To parts.Count - 1
                        If k > 2 Then repl.Add(New Tok(TokKind.Op, "."))
                        repl.Add(New Tok(TokKind.Quoted, parts(k)))
                    Next
                ElseIf parts.Count >= 2 AndAlso parts(0).Equals("dbo", StringComparison.OrdinalIgnoreCase) Then
                    repl = New List(Of Tok)
                    For k = 1 To parts.Count - 1
                        If k > 1 Then repl.Add(New Tok(TokKind.Op, "."))
                        repl.Add(New Tok(If(k = parts.Count - 1 AndAlso j < t.Count AndAlso t(j).Is_("("), TokKind.Word, TokKind.Quoted), parts(k)))
                    Next
                End If
                If repl IsNot Nothing Then
                    t.RemoveRange(i, j - i)
                    t.InsertRange(i, repl)
                    i += repl.Count
                    Continue While
                End If
            End If
            i += 1
        End While
    End Sub

    ' SELECT TOP n -> LIMIT n at the end of that SELECT
    Private Sub RewriteTop(t As List(Of Tok))
        For i = t.Count - 1 To 0 Step -1
            If t(i).Kw <> "TOP" OrElse i = 0 Then Continue For
            Dim sel = i - 1
            If t(sel).Kw = "DISTINCT" OrElse t(sel).Kw = "ALL" Then sel -= 1
            If sel < 0 OrElse t(sel).Kw <> "SELECT" Then Continue For
            ' the count
            Dim countToks As New List(Of Tok)
            Dim endTop As Integer
            If t(i + 1).Is_("(") Then
                Dim close = FindClose(t, i + 1)
                countToks.AddRange(t.GetRange(i + 1, close - i))
                endTop = close
            Else
                countToks.Add(t(i + 1))
                endTop = i + 1
            End If
            Dim percent = False
            ' TOP n PERCENT is removed without adding any LIMIT, so every row comes back, whereas
            ' SQL Server returns only that percentage of the rows.
            If endTop + 1 < t.Count AndAlso t(endTop + 1).Kw = "PERCENT" Then endTop += 1 : percent = True
            t.RemoveRange(i, endTop - i + 1)
            If percent Then Continue For
            ' end of this SELECT: a closing paren of the enclosing group, a set operator, or the end
            Dim depth = 0
            Dim k = i
            While k < t.Count
                If t(k).Is_("(") Then depth += 1
                If t(k).Is_(")") Then
                    If depth = 0 Then Exit While
                    depth -= 1
                End If
                If depth = 0 AndAlso (t(k).Kw = "UNION" OrElse t(k).Kw = "EXCEPT" OrElse t(k).Kw = "INTERSECT") Then Exit While
                k += 1
            End While
            Dim ins As New List(Of Tok) From {New Tok(TokKind.Word, "LIMIT")}
            ins.AddRange(countToks)
            t.InsertRange(k, ins)
        Next
    End Sub

    Private Sub RewriteFunctions(t As List(Of Tok))
        Dim i = 0
        While i < t.Count
            Dim x = t(i)
            Dim call_ = i + 1 < t.Count AndAlso t(i + 1).Is_("(") AndAlso x.Kind = TokKind.Word
            ' CAST and TRY_CAST both become dn_cast, and CONVERT and TRY_CONVERT both become
            ' dn_convert, so they behave alike here, whereas in SQL Server only the TRY_ forms
            ' return NULL when a conversion fails.
            If call_ AndAlso (x.Kw = "CAST" OrElse x.Kw = "TRY_CAST") Then
                ' CAST(expr AS type) -> dn_cast(expr, 'type')
                Dim close = FindClose(t, i + 1)
                Dim asAt = -1
                Dim depth = 0
                For k = i + 1 To close
                    If t(k).Is_("(") Then depth += 1
                    If t(k).Is_(")") Then depth -= 1
                    If depth = 1 AndAlso t(k).Kw = "AS" Then asAt = k
                Next
                If asAt > 0 Then
                    Dim typeText = String.Concat(t.GetRange(asAt + 1, close - asAt - 1).Select(Function(z) z.Text))
                    t.RemoveRange(asAt, close - asAt)
                    t.InsertRange(asAt, {New Tok(TokKind.Op, ","), New Tok(TokKind.Str, typeText)})
                    t(i) = New Tok(TokKind.Word, "dn_cast")
                End If
            ElseIf call_ AndAlso (x.Kw = "CONVERT" OrElse x.Kw = "TRY_CONVERT") Then
                ' CONVERT(type, expr[, style]) -> dn_convert('type', expr[, style])
                Dim k = i + 2
                Dim depth = 0
                While k < t.Count
                    If t(k).Is_("(") Then depth += 1
                    If t(k).Is_(")") Then depth -= 1
                    If depth = 0 AndAlso t(k).Is_(",") Then Exit While
                    k += 1
                End While
                Dim typeText = String.Concat(t.GetRange(i + 2, k - i - 2).Select(Function(z) z.Text))
                t.RemoveRange(i + 2, k - i - 2)
                t.Insert(i + 2, New Tok(TokKind.Str, typeText))
                t(i) = New Tok(TokKind.Word, "dn_convert")
            ElseIf call_ AndAlso DateFuncs.Contains(x.Text) Then
                t(i) = New Tok(TokKind.Word, "dn_" & x.Text.ToLowerInvariant())
                If t(i + 2).Kind = TokKind.Word Then t(i + 2) = New Tok(TokKind.Str, t(i + 2).Text.ToLowerInvariant())
            ElseIf call_ AndAlso x.Kw = "IDENT_CURRENT" Then
                Dim close = FindClose(t, i + 1)
                Dim name = t(i + 2).Text
                t.RemoveRange(i, close - i + 1)
                ' If no row has been inserted, the subquery gives NULL here, whereas SQL Server's
                ' IDENT_CURRENT returns the table's identity seed.
                t.InsertRange(i, Tokenize("(SELECT seq FROM sqlite_sequence WHERE name = '" & name.Replace("'", "''") & "')"))
            ElseIf call_ AndAlso Renames.ContainsKey(x.Text) AndAlso (i = 0 OrElse Not t(i - 1).Is_(".")) Then
                t(i) = New Tok(TokKind.Word, Renames(x.Text))
            ElseIf x.Kw = "CURRENT_TIMESTAMP" Then
                t.InsertRange(i + 1, {New Tok(TokKind.Op, "("), New Tok(TokKind.Op, ")")})
                t(i) = New Tok(TokKind.Word, "dn_getdate")
            ElseIf x.Kind = TokKind.Var AndAlso x.Text.StartsWith("@@") Then
                Select Case x.Text.ToUpperInvariant()
                    Case "@@IDENTITY"
                        t(i) = New Tok(TokKind.Word, "last_insert_rowid")
                        t.InsertRange(i + 1, {New Tok(TokKind.Op, "("), New Tok(TokKind.Op, ")")})
                    Case "@@ROWCOUNT" : t(i) = New Tok(TokKind.Var, "@__rowcount")
                    Case "@@TRANCOUNT" : t(i) = New Tok(TokKind.Var, "@__trancount")
                    ' @@ERROR is always 0 here; SQL Server gives the error number of the statement
                    ' just run.
                    Case "@@ERROR" : t(i) = New Tok(TokKind.Num, "0")
                    ' @@VERSION is fixed text here, not the server's real version string.
                    Case "@@VERSION" : t(i) = New Tok(TokKind.Str, "Microsoft SQL Server stand-in on SQLite")
                    ' @@SPID is always 51 here, while SQL Server returns the session id of the
                    ' current connection, which differs from one connection to another.
                    Case "@@SPID" : t(i) = New Tok(TokKind.Num, "51")
                End Select
            End If
            i += 1
        End While
    End Sub

    Private Function IsDateColumn(t As List(Of Tok), k As Integer) As Boolean
        If k < 0 OrElse k >= t.Count OrElse Not t(k).IsName Then Return False
        Dim decl = _server.DeclOf(t(k).Text)
        Return decl IsNot Nothing AndAlso (decl.StartsWith("date") OrElse decl.StartsWith("smalldatetime"))
    End Function

    ' a text or variable compared with a date column is read as a date, as SQL Server converts it
    Private Sub NormalizeDates(t As List(Of Tok), k As Integer)
        If k < 0 OrElse k >= t.Count Then Return
        If t(k).Kind = TokKind.Str Then
            t(k) = New Tok(TokKind.Str, CStr(NormDate(t(k).Text)))
        ElseIf t(k).Kind = TokKind.Var AndAlso Not t(k).Text.StartsWith("@@") Then
            t.InsertRange(k + 1, {New Tok(TokKind.Op, ")")})
            t.InsertRange(k, {New Tok(TokKind.Word, "dn_normdate"), New Tok(TokKind.Op, "(")})
        End If
    End Sub

    Private Sub RewriteDateCompares(t As List(Of Tok))
        For i = t.Count - 2 To 1 Step -1
            Dim op = t(i)
            If op.Kind = TokKind.Op AndAlso {"=", "<", ">", "<=", ">=", "<>", "!="}.Contains(op.Text) Then
                If IsDateColumn(t, i - 1) AndAlso Not t(i - 1).Is_(".") Then
                    NormalizeDates(t, i + 1)
                ElseIf IsDateColumn(t, i + 1) AndAlso Not (i + 2 < t.Count AndAlso t(i + 2).Is_(".")) Then
                    NormalizeDates(t, i - 1)
                End If
            ElseIf op.Kw = "BETWEEN" AndAlso IsDateColumn(t, i - 1) AndAlso i + 3 < t.Count AndAlso t(i + 2).Kw = "AND" Then
                NormalizeDates(t, i + 3)
                NormalizeDates(t, i + 1)
            End If
        Next
    End Sub

    ' UPDATE A SET A.X=.. FROM T A JOIN U ON .. WHERE .. -> UPDATE T AS A SET X=.. FROM U WHERE (..) AND (..)
    Private Sub RewriteUpdateFrom(t As List(Of Tok))
        If t.Count = 0 OrElse t(0).Kw <> "UPDATE" Then Return
        Dim fromAt = TopLevelIndex(t, "FROM", 1)
        ' strip qualifiers on the left of SET assignments
        Dim setAt = TopLevelIndex(t, "SET", 1)
        If setAt < 0 Then Return
        Dim endSet = If(fromAt > 0, fromAt, TopLevelIndex(t, "WHERE", setAt))
        If endSet < 0 Then endSet = t.Count
        Dim k = setAt + 1
        Dim depth = 0
        Dim atStart = True
        While k < endSet
            If t(k).Is_("(") Then depth += 1
            If t(k).Is_(")") Then depth -= 1
            If depth = 0 AndAlso atStart AndAlso k + 3 < t.Count AndAlso k + 2 < endSet AndAlso t(k).IsName AndAlso t(k + 1).Is_(".") AndAlso t(k + 2).IsName AndAlso t(k + 3).Is_("=") Then
                t.RemoveRange(k, 2)
                endSet -= 2
                If fromAt > 0 Then fromAt -= 2
            End If
            atStart = depth = 0 AndAlso t(k).Is_(",")
            k += 1
        End While
        If fromAt < 0 Then Return
        Dim target = t(1).Text
        ' find the target in the FROM list: FROM [JOIN kind] name [AS] alias [ON cond]
        Dim whereAt = TopLevelIndex(t, "WHERE", fromAt)
        Dim fromEnd = If(whereAt < 0, t.Count, whereAt)
        Dim items = FromItems(t, fromAt + 1, fromEnd)
        Dim hit = items.FindIndex(Function(it) it.Alias.Equals(target, StringComparison.OrdinalIgnoreCase) OrElse it.Table.Equals(target, StringComparison.OrdinalIgnoreCase))
        If hit < 0 Then Return
        Dim item = items(hit)
        If hit = 0 AndAlso items.Count > 1 AndAlso items.Skip(1).All(Function(z) t(z.Start).Kw = "LEFT") Then
            UpdateLeftJoin(t, setAt, fromAt, whereAt, fromEnd, items)
            Return
        End If
        Dim extraCond As New List(Of Tok)
        If item.OnStart > 0 Then extraCond.AddRange(t.GetRange(item.OnStart + 1, item.ItemEnd - item.OnStart - 1))
        Dim nameToks = t.GetRange(item.NameStart, item.NameEnd - item.NameStart)
        ' the next item loses its join word when the target was first
        Dim removeStart = item.Start
        Dim removeEnd = item.ItemEnd
        If hit = 0 AndAlso items.Count > 1 Then
            Dim nxt = items(1)
            removeEnd = nxt.NameStart
            If nxt.OnStart > 0 Then extraCond.AddRange(If(extraCond.Count > 0, {New Tok(TokKind.Word, "AND")}, Array.Empty(Of Tok)()))
            If nxt.OnStart > 0 Then
                Dim cond = t.GetRange(nxt.OnStart + 1, nxt.ItemEnd - nxt.OnStart - 1)
                extraCond.AddRange(cond)
                t.RemoveRange(nxt.OnStart, nxt.ItemEnd - nxt.OnStart)
                If whereAt > 0 Then whereAt -= nxt.ItemEnd - nxt.OnStart
                fromEnd -= nxt.ItemEnd - nxt.OnStart
            End If
        ElseIf hit = 0 Then
            ' UPDATE .. FROM T alone: only the alias matters
            removeEnd = fromEnd
        End If
        Dim removed = removeEnd - removeStart
        t.RemoveRange(removeStart, removed)
        If whereAt > 0 Then whereAt -= removed
        fromEnd -= removed
        If hit = 0 AndAlso items.Count = 1 Then
            t.RemoveAt(fromAt)
            fromEnd -= 1
            If whereAt > 0 Then whereAt -= 1
        End If
        If extraCond.Count > 0 Then
            Dim cond As New List(Of Tok)
            If whereAt > 0 Then
                cond.Add(New Tok(TokKind.Op, "("))
                cond.AddRange(extraCond)
                cond.Add(New Tok(TokKind.Op, ")"))
                cond.Add(New Tok(TokKind.Word, "AND"))
                t.InsertRange(whereAt + 1, cond)
            Else
                cond.Add(New Tok(TokKind.Word, "WHERE"))
                cond.AddRange(extraCond)
                t.InsertRange(fromEnd, cond)
            End If
        End If
        ' UPDATE alias -> UPDATE table AS alias
        Dim head As New List(Of Tok)(nameToks)
        If Not item.Alias.Equals(item.Table, StringComparison.OrdinalIgnoreCase) Then
            head.Add(New Tok(TokKind.Word, "AS"))
            head.Add(New Tok(TokKind.Quoted, item.Alias))
        End If
        t.RemoveAt(1)
        t.InsertRange(1, head)
    End Sub

    ' UPDATE T SET c = e FROM T LEFT JOIN X ON .. WHERE w
    ' -> UPDATE T SET c = (SELECT e FROM (SELECT 1) LEFT JOIN X ON ..) WHERE EXISTS (SELECT 1 FROM (SELECT 1) LEFT JOIN X ON .. WHERE w)
    Private Sub UpdateLeftJoin(t As List(Of Tok), setAt As Integer, fromAt As Integer, whereAt As Integer, fromEnd As Integer, items As List(Of FromItem))
        Dim target = items(0)
        Dim joins = t.GetRange(items(1).Start, fromEnd - items(1).Start)
        Dim one = Tokenize("FROM ( SELECT 1 ) AS __one")
        Dim r As New List(Of Tok) From {t(0)}
        r.AddRange(t.GetRange(target.NameStart, target.NameEnd - target.NameStart))
        If Not target.Alias.Equals(target.Table, StringComparison.OrdinalIgnoreCase) Then
            r.Add(New Tok(TokKind.Word, "AS"))
            r.Add(New Tok(TokKind.Quoted, target.Alias))
        End If
        r.Add(New Tok(TokKind.Word, "SET"))
        Dim first = True
        Dim depth = 0
        Dim cur As New List(Of Tok)
        Dim flush = Sub()
                        Dim eq = cur.FindIndex(Function(z) z.Is_("="))
                        If Not first Then r.Add(New Tok(TokKind.Op, ","))
                        r.AddRange(cur.GetRange(0, eq + 1))
                        r.Add(New Tok(TokKind.Op, "("))
                        r.Add(New Tok(TokKind.Word, "SELECT"))
                        r.AddRange(cur.Skip(eq + 1))
                        r.AddRange(one)
                        r.AddRange(joins)
                        r.Add(New Tok(TokKind.Op, ")"))
                        first = False
                        cur = New List(Of Tok)
                    End Sub
        For k = setAt + 1 To fromAt - 1
            If t(k).Is_("(") Then depth += 1
            If t(k).Is_(")") Then depth -= 1
            If depth = 0 AndAlso t(k).Is_(",") Then flush() Else cur.Add(t(k))
        Next
        If cur.Count > 0 Then flush()
        If whereAt > 0 Then
            r.AddRange(Tokenize("WHERE EXISTS ( SELECT 1"))
            r.AddRange(one)
            r.AddRange(joins)
            r.AddRange(t.Skip(whereAt))
            r.Add(New Tok(TokKind.Op, ")"))
        End If
        t.Clear()
        t.AddRange(r)
    End Sub

    ' DELETE A FROM T A JOIN .. WHERE .. -> DELETE FROM T WHERE rowid IN (SELECT A.rowid FROM T A JOIN .. WHERE ..)
    Private Sub RewriteDeleteFrom(t As List(Of Tok))
        If t.Count < 3 OrElse t(0).Kw <> "DELETE" OrElse t(1).Kw = "FROM" Then Return
        Dim fromAt = TopLevelIndex(t, "FROM", 1)
        If fromAt < 0 Then Return
        Dim target = t(fromAt - 1).Text
        Dim whereAt = TopLevelIndex(t, "WHERE", fromAt)
        Dim items = FromItems(t, fromAt + 1, If(whereAt < 0, t.Count, whereAt))
        Dim hit = items.FindIndex(Function(it) it.Alias.Equals(target, StringComparison.OrdinalIgnoreCase) OrElse it.Table.Equals(target, StringComparison.OrdinalIgnoreCase))
        If hit < 0 Then Return
        Dim item = items(hit)
        Dim inner As New List(Of Tok) From {New Tok(TokKind.Word, "SELECT"), New Tok(TokKind.Quoted, item.Alias), New Tok(TokKind.Op, "."), New Tok(TokKind.Word, "rowid")}
        inner.AddRange(t.GetRange(fromAt, t.Count - fromAt))
        Dim res As New List(Of Tok) From {New Tok(TokKind.Word, "DELETE"), New Tok(TokKind.Word, "FROM")}
        res.AddRange(t.GetRange(item.NameStart, item.NameEnd - item.NameStart))
        res.AddRange({New Tok(TokKind.Word, "WHERE"), New Tok(TokKind.Word, "rowid"), New Tok(TokKind.Word, "IN"), New Tok(TokKind.Op, "(")})
        res.AddRange(inner)
        res.Add(New Tok(TokKind.Op, ")"))
        t.Clear()
        t.AddRange(res)
    End Sub

    Private Class FromItem
        Public Start, NameStart, NameEnd, OnStart, ItemEnd As Integer
        Public Table As String = ""
        Public [Alias] As String = ""
    End Class

    Private Shared ReadOnly JoinWords As New HashSet(Of String) From {"INNER", "LEFT", "RIGHT", "FULL", "OUTER", "CROSS", "JOIN"}

    Private Shared Function FromItems(t As List(Of Tok), start As Integer, [end] As Integer) As List(Of FromItem)
        Dim items As New List(Of FromItem)
        Dim k = start
        While k < [end]
            Dim it As New FromItem With {.Start = k, .OnStart = -1}
            While k < [end] AndAlso (JoinWords.Contains(t(k).Kw) OrElse t(k).Is_(","))
                k += 1
            End While
            it.NameStart = k
            If k < [end] AndAlso t(k).Is_("(") Then
                k = FindClose(t, k) + 1
            Else
                While k < [end] AndAlso (t(k).IsName OrElse t(k).Is_(".")) AndAlso t(k).Kw <> "AS" AndAlso t(k).Kw <> "ON" AndAlso Not JoinWords.Contains(t(k).Kw)
                    it.Table = t(k).Text
                    k += 1
                    If k < [end] AndAlso Not t(k).Is_(".") AndAlso Not t(k - 1).Is_(".") Then Exit While
                End While
            End If
            it.NameEnd = k
            If k < [end] AndAlso t(k).Kw = "AS" Then k += 1
            it.Alias = it.Table
            If k < [end] AndAlso t(k).IsName AndAlso t(k).Kw <> "ON" AndAlso Not JoinWords.Contains(t(k).Kw) Then
                it.Alias = t(k).Text
                k += 1
            End If
            If k < [end] AndAlso t(k).Kw = "ON" Then
                it.OnStart = k
                Dim depth = 0
                While k < [end]
                    If t(k).Is_("(") Then depth += 1
                    If t(k).Is_(")") Then depth -= 1
                    If depth = 0 AndAlso (JoinWords.Contains(t(k).Kw) OrElse t(k).Is_(",")) Then Exit While
                    k += 1
                End While
            End If
            While k < [end] AndAlso Not (JoinWords.Contains(t(k).Kw) OrElse t(k).Is_(","))
                k += 1
            End While
            it.ItemEnd = k
            items.Add(it)
        End While
        Return items
    End Function

    Public Shared Function TopLevelIndex(t As List(Of Tok), kw As String, start As Integer) As Integer
        Dim depth = 0
        For k = start To t.Count - 1
            If t(k).Is_("(") Then depth += 1
            If t(k).Is_(")") Then depth -= 1
            If depth = 0 AndAlso t(k).Kw = kw Then Return k
        Next
        Return -1
    End Function

    ' a + b on text -> a || b
    Private Sub RewritePlus(t As List(Of Tok))
        For i = 1 To t.Count - 2
            If Not t(i).Is_("+") Then Continue For
            Dim p = t(i - 1)
            If p.Kind = TokKind.Op AndAlso Not p.Is_(")") Then Continue For ' unary
            If p.Kind = TokKind.Word AndAlso {"SELECT", "WHEN", "THEN", "ELSE", "AND", "OR", "RETURN", "LIMIT"}.Contains(p.Kw) Then Continue For
            If EndsString(t, i - 1) OrElse StartsString(t, i + 1) Then t(i) = New Tok(TokKind.Op, "||")
        Next
    End Sub

    Private Function IsStringColumn(name As String) As Boolean
        Dim decl = _server.DeclOf(name)
        Return decl IsNot Nothing AndAlso IsTextType(decl)
    End Function

    Private Function EndsString(t As List(Of Tok), k As Integer) As Boolean
        Dim x = t(k)
        Select Case x.Kind
            Case TokKind.Str : Return True
            Case TokKind.Num : Return False
            Case TokKind.Var : Return _isString(x.Text)
            Case TokKind.Word, TokKind.Quoted
                If x.Kw = "END" Then
                    ' CASE .. END: look at the first THEN branch
                    Dim depth = 0
                    For j = k - 1 To 0 Step -1
                        If t(j).Kw = "END" Then depth += 1
                        If t(j).Kw = "CASE" Then
                            If depth = 0 Then
                                Dim th = t.FindIndex(j, Function(z) z.Kw = "THEN")
                                Return th > 0 AndAlso StartsString(t, th + 1)
                            End If
                            depth -= 1
                        End If
                    Next
                    Return False
                End If
                Return IsStringColumn(x.Text)
            Case Else
                If x.Is_(")") Then
                    Dim open = FindOpen(t, k)
                    If open > 0 AndAlso t(open - 1).IsName Then Return FunctionIsString(t, open - 1)
                    Return k - 1 > open AndAlso EndsString(t, k - 1)
                End If
                Return False
        End Select
    End Function

    Private Function StartsString(t As List(Of Tok), k As Integer) As Boolean
        If k >= t.Count Then Return False
        Dim x = t(k)
        Select Case x.Kind
            Case TokKind.Str : Return True
            Case TokKind.Num : Return False
            Case TokKind.Var : Return _isString(x.Text)
            Case TokKind.Word, TokKind.Quoted
                If k + 1 < t.Count AndAlso t(k + 1).Is_("(") Then Return FunctionIsString(t, k)
                If x.Kw = "CASE" Then
                    Dim th = t.FindIndex(k, Function(z) z.Kw = "THEN")
                    Return th > 0 AndAlso StartsString(t, th + 1)
                End If
                ' qualified name: the last part counts
                Dim j = k
                While j + 2 < t.Count AndAlso t(j + 1).Is_(".") AndAlso t(j + 2).IsName
                    j += 2
                End While
                Return IsStringColumn(t(j).Text)
            Case Else
                If x.Is_("(") Then Return StartsString(t, k + 1)
                Return False
        End Select
    End Function

    ' name at k, "(" at k+1
    Private Function FunctionIsString(t As List(Of Tok), k As Integer) As Boolean
        Dim name = t(k).Text
        Dim close = FindClose(t, k + 1)
        Select Case name.ToLowerInvariant()
            Case "dn_cast" : Return t(close - 1).Kind = TokKind.Str AndAlso IsTextType(t(close - 1).Text)
            Case "dn_convert" : Return IsTextType(t(k + 2).Text)
            Case "ifnull", "coalesce", "isnull", "nullif", "max", "min", "iif"
                ' any text argument makes it text
                Dim depth = 0
                For j = k + 2 To close - 1
                    If t(j).Is_("(") Then depth += 1
                    If t(j).Is_(")") Then depth -= 1
                    If depth = 0 AndAlso (j = k + 2 OrElse t(j - 1).Is_(",")) AndAlso StartsString(t, j) Then Return True
                Next
                Return False
        End Select
        Return StringFuncs.Contains(name)
    End Function

    Public Shared Function IsTextType(type As String) As Boolean
        Dim s = type.ToLowerInvariant()
        Return s.Contains("char") OrElse s.Contains("text") OrElse s = "sysname"
    End Function
End Class
