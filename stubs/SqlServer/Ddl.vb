' Stand-in for SQL Server: CREATE TABLE and CREATE INDEX of the database scripts, in SQLite's form.

Public Module Ddl
    Private ReadOnly DateTypes As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"datetime", "smalldatetime", "date", "datetime2"}

    ''' <summary>Removes CLUSTERED, WITH (options) and ON [filegroup] from a constraint or index.</summary>
    Private Function Clean(toks As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim k = 0
        While k < toks.Count
            Dim kw = toks(k).Kw
            If kw = "CLUSTERED" OrElse kw = "NONCLUSTERED" Then
                k += 1
            ElseIf kw = "WITH" AndAlso k + 1 < toks.Count AndAlso toks(k + 1).Is_("(") Then
                k = Translator.FindClose(toks, k + 1) + 1
            ElseIf kw = "INCLUDE" AndAlso k + 1 < toks.Count AndAlso toks(k + 1).Is_("(") Then
                k = Translator.FindClose(toks, k + 1) + 1
            ElseIf kw = "ON" AndAlso k + 1 < toks.Count AndAlso toks(k + 1).IsName AndAlso toks(k + 1).Text.Equals("PRIMARY", StringComparison.OrdinalIgnoreCase) Then
                k += 2
            ElseIf kw = "TEXTIMAGE_ON" Then
                k += 2
            ElseIf kw = "ASC" OrElse kw = "DESC" Then
                k += 1
            Else
                r.Add(toks(k))
                k += 1
            End If
        End While
        Return r
    End Function

    Public Function CreateTable(s As List(Of Tok), tr As Translator) As List(Of String)
        Dim open = s.FindIndex(Function(z) z.Is_("("))
        Dim close = Translator.FindClose(s, open)
        Dim nameToks = s.GetRange(2, open - 2).Where(Function(z) z.IsName).ToList()
        Dim table = nameToks(nameToks.Count - 1).Text
        Dim items As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim depth = 0
        For k = open + 1 To close - 1
            If s(k).Is_("(") Then depth += 1
            If s(k).Is_(")") Then depth -= 1
            If depth = 0 AndAlso s(k).Is_(",") Then
                items.Add(cur) : cur = New List(Of Tok)
            Else
                cur.Add(s(k))
            End If
        Next
        If cur.Count > 0 Then items.Add(cur)

        Dim identity As String = Nothing
        For Each it In items
            If it.Any(Function(z) z.Kw = "IDENTITY") Then identity = it(0).Text
        Next
        Dim defs As New List(Of String)
        Dim dateCols As New List(Of String)
        For Each it In items
            Dim first = it(0).Kw
            If it(0).Kind = TokKind.Word AndAlso (first = "CONSTRAINT" OrElse first = "PRIMARY" OrElse first = "UNIQUE" OrElse first = "FOREIGN" OrElse first = "CHECK" OrElse first = "INDEX") Then
                Dim c = Clean(it)
                If c(0).Kw = "CONSTRAINT" Then c.RemoveRange(0, 2)
                ' FOREIGN KEY, CHECK and INDEX entries of the table are dropped, so unlike SQL
                ' Server these rules are not enforced and no such index is built.
                If c(0).Kw = "FOREIGN" OrElse c(0).Kw = "CHECK" OrElse c(0).Kw = "INDEX" Then Continue For
                If c(0).Kw = "PRIMARY" AndAlso identity IsNot Nothing Then
                    Dim cols = c.Where(Function(z) z.IsName AndAlso z.Kw <> "PRIMARY" AndAlso z.Kw <> "KEY").ToList()
                    If cols.Count = 1 AndAlso cols(0).Text.Equals(identity, StringComparison.OrdinalIgnoreCase) Then Continue For
                    c.RemoveRange(0, 2)
                    c.Insert(0, New Tok(TokKind.Word, "UNIQUE"))
                End If
                defs.Add(Translator.Join(c))
                Continue For
            End If
            ' column: name type [(args)] constraints...
            Dim col = it(0).Text
            Dim k = 1
            If k < it.Count AndAlso it(k).Kw = "AS" Then
                defs.Add("""" & col & """ AS (" & tr.Translate(it.Skip(2).ToList()) & ")")
                Continue For
            End If
            Dim type = it(k).Text
            k += 1
            If k < it.Count AndAlso it(k).Is_("(") Then
                Dim c = Translator.FindClose(it, k)
                Dim args = String.Concat(it.GetRange(k + 1, c - k - 1).Select(Function(z) z.Text))
                If args.Equals("max", StringComparison.OrdinalIgnoreCase) Then args = "-1"
                type &= "(" & args & ")"
                k = c + 1
            End If
            Dim sb As New StringBuilder()
            sb.Append("""").Append(col).Append(""" ")
            If col.Equals(identity, StringComparison.OrdinalIgnoreCase) Then
                ' The IDENTITY seed and increment are not carried over, so numbers follow SQLite's
                ' AUTOINCREMENT, starting at 1 and going one above the highest ever used, instead
                ' of SQL Server's declared seed and step.
                sb.Append("INTEGER PRIMARY KEY AUTOINCREMENT")
                defs.Add(sb.ToString())
                Continue For
            End If
            sb.Append(type)
            ' Every text column compares case-insensitively, and any COLLATE clause is skipped
            ' further down, whereas SQL Server uses the declared or the database collation.
            If Translator.IsTextType(type) Then sb.Append(" COLLATE NOCASE")
            Dim baseType = type.Split("("c)(0)
            If DateTypes.Contains(baseType) Then dateCols.Add(col)
            While k < it.Count
                Dim kw = it(k).Kw
                If kw = "NOT" AndAlso k + 1 < it.Count AndAlso it(k + 1).Kw = "NULL" Then
                    sb.Append(" NOT NULL") : k += 2
                ElseIf kw = "CONSTRAINT" Then
                    k += 2
                ElseIf kw = "PRIMARY" Then
                    sb.Append(" PRIMARY KEY") : k += 2
                ElseIf kw = "UNIQUE" Then
                    sb.Append(" UNIQUE") : k += 1
                ElseIf kw = "COLLATE" Then
                    k += 2
                ElseIf kw = "DEFAULT" Then
                    k += 1
                    Dim dStart = k
                    If it(k).Is_("(") Then
                        k = Translator.FindClose(it, k) + 1
                    Else
                        If it(k).Is_("-") OrElse it(k).Is_("+") Then k += 1
                        k += 1
                        If k < it.Count AndAlso it(k).Is_("(") Then k = Translator.FindClose(it, k) + 1
                    End If
                    Dim expr = it.GetRange(dStart, k - dStart)
                    If expr.Any(Function(z) z.Kw = "GETDATE" OrElse z.Kw = "CURRENT_TIMESTAMP" OrElse z.Kw = "SYSDATETIME") Then
                        sb.Append(" DEFAULT (strftime('%Y-%m-%d %H:%M:%f','now','localtime'))")
                    ElseIf DateTypes.Contains(baseType) AndAlso expr.Any(Function(z) z.Kind = TokKind.Str) Then
                        sb.Append(" DEFAULT '").Append(NormDate(expr.First(Function(z) z.Kind = TokKind.Str).Text)).Append("'")
                    Else
                        sb.Append(" DEFAULT (").Append(tr.Translate(expr)).Append(")")
                    End If
                Else
                    ' NULL, ROWGUIDCOL, CLUSTERED, references and the like
                    If kw = "REFERENCES" Then k += 2 : If k < it.Count AndAlso it(k).Is_("(") Then k = Translator.FindClose(it, k)
                    k += 1
                End If
            End While
            defs.Add(sb.ToString())
        Next
        Dim result As New List(Of String)
        result.Add("CREATE TABLE """ & table & """ (" & String.Join(", ", defs) & ")")
        If dateCols.Count > 0 Then
            Dim sets = String.Join(", ", dateCols.Select(Function(c) """" & c & """ = dn_normdate(""" & c & """)"))
            For Each ev In {"INSERT", "UPDATE"}
                result.Add("CREATE TRIGGER ""dn_" & table & "_" & ev.ToLowerInvariant() & """ AFTER " & ev & " ON """ & table &
                           """ FOR EACH ROW BEGIN UPDATE """ & table & """ SET " & sets & " WHERE rowid = NEW.rowid; END")
            Next
        End If
        Return result
    End Function

    Public Function CreateIndex(s As List(Of Tok), tr As Translator) As List(Of String)
        Return New List(Of String) From {tr.Translate(Clean(s))}
    End Function
End Module
