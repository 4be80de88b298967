' Stand-in for SQL Server: the T-SQL tokenizer and the splitting of a batch into statements.

Public Enum TokKind
    Word
    Quoted
    Str
    Num
    Var
    Op
End Enum

Public Class Tok
    Public Kind As TokKind
    Public Text As String

    Public Sub New(kind As TokKind, text As String)
        Me.Kind = kind
        Me.Text = text
    End Sub

    ''' <summary>Upper-case text of a bare word, "" for anything else.</summary>
    Public ReadOnly Property Kw As String
        Get
            Return If(Kind = TokKind.Word, Text.ToUpperInvariant(), "")
        End Get
    End Property

    Public ReadOnly Property IsName As Boolean
        Get
            Return Kind = TokKind.Word OrElse Kind = TokKind.Quoted
        End Get
    End Property

    Public Function Is_(op As String) As Boolean
        Return Kind = TokKind.Op AndAlso Text = op
    End Function

    Public Function Sql() As String
        Select Case Kind
            Case TokKind.Quoted : Return """" & Text.Replace("""", """""") & """"
            Case TokKind.Str : Return "'" & Text.Replace("'", "''") & "'"
            Case Else : Return Text
        End Select
    End Function

    Public Overrides Function ToString() As String
        Return Sql()
    End Function
End Class

Public Module Tokenizer
    Public Function Tokenize(s As String) As List(Of Tok)
        Dim list As New List(Of Tok)
        Dim i = 0
        Dim n = s.Length
        While i < n
            Dim c = s(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                While i < n AndAlso s(i) <> vbLf(0)
                    i += 1
                End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                ' An unclosed block comment swallows the rest of the batch here, whereas SQL
                ' Server reports a missing end comment mark.
                Dim depth = 0
                Do
                    If i + 1 < n AndAlso s(i) = "/"c AndAlso s(i + 1) = "*"c Then
                        depth += 1 : i += 2
                    ElseIf i + 1 < n AndAlso s(i) = "*"c AndAlso s(i + 1) = "/"c Then
                        depth -= 1 : i += 2
                    Else
                        i += 1
                    End If
                Loop While depth > 0 AndAlso i < n
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                ' N'...' gives the same Str token as '...', so Sql() writes it back without the N,
                ' whereas SQL Server types N'' as nvarchar and '' as varchar.
                If c <> "'"c Then i += 1
                i += 1
                Dim sb As New StringBuilder()
                ' A string with no closing quote runs to the end of the batch here; SQL Server
                ' reports an unclosed quotation mark instead.
                While i < n
                    If s(i) = "'"c Then
                        If i + 1 < n AndAlso s(i + 1) = "'"c Then
                            sb.Append("'"c) : i += 2
                        Else
                            i += 1 : Exit While
                        End If
                    Else
                        sb.Append(s(i)) : i += 1
                    End If
                End While
                list.Add(New Tok(TokKind.Str, sb.ToString()))
            ElseIf c = "["c Then
                ' The first ] ends the name, so a doubled ]] is not read as one literal ] as SQL
                ' Server reads it, and a missing ] takes the rest of the batch instead of failing.
                Dim j = s.IndexOf("]"c, i + 1)
                If j < 0 Then j = n
                list.Add(New Tok(TokKind.Quoted, s.Substring(i + 1, j - i - 1)))
                i = j + 1
            ElseIf c = """"c Then
                Dim j = s.IndexOf(""""c, i + 1)
                If j < 0 Then j = n
                list.Add(New Tok(TokKind.Quoted, s.Substring(i + 1, j - i - 1)))
                i = j + 1
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                Dim j = i
                While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c)
                    j += 1
                End While
                If j < n AndAlso (s(j) = "e"c OrElse s(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(s(j + 1)) OrElse s(j + 1) = "-"c OrElse s(j + 1) = "+"c) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(s(j))
                        j += 1
                    End While
                End If
                list.Add(New Tok(TokKind.Num, s.Substring(i, j - i)))
                i = j
            ElseIf c = "@"c OrElse c = "#"c OrElse Char.IsLetter(c) OrElse c = "_"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "@"c OrElse s(j) = "#"c OrElse s(j) = "$"c)
                    j += 1
                End While
                list.Add(New Tok(If(c = "@"c, TokKind.Var, TokKind.Word), s.Substring(i, j - i)))
                i = j
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                ' Compound assignments such as *=, /= and |=, and the operators !< and !>, which
                ' SQL Server reads as one operator each, come out here as two Op tokens.
                If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "||" OrElse two = "+=" OrElse two = "-=" Then
                    list.Add(New Tok(TokKind.Op, two))
                    i += 2
                Else
                    list.Add(New Tok(TokKind.Op, c.ToString()))
                    i += 1
                End If
            End If
        End While
        Return list
    End Function

    Private ReadOnly StatementStarts As New HashSet(Of String) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "IF", "ELSE", "BEGIN", "END", "WITH", "CREATE", "DROP",
        "ALTER", "EXEC", "EXECUTE", "PRINT", "RETURN", "USE", "TRUNCATE", "COMMIT", "ROLLBACK", "WHILE", "MERGE"}

    ''' <summary>Splits a batch into statements; IF, ELSE, BEGIN and END stand as statements of their own.</summary>
    Public Function SplitStatements(toks As List(Of Tok)) As List(Of List(Of Tok))
        Dim result As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim depth = 0
        Dim caseDepth = 0
        Dim first = ""
        Dim bodySeen = False   ' CTE: main statement reached; INSERT: VALUES/SELECT reached; UPDATE: SET reached
        Dim flush = Sub()
                        If cur.Count > 0 Then result.Add(cur)
                        cur = New List(Of Tok)
                        first = ""
                        bodySeen = False
                        caseDepth = 0
                    End Sub
        For i = 0 To toks.Count - 1
            Dim t = toks(i)
            If t.Is_(";") AndAlso depth = 0 Then
                flush()
                Continue For
            End If
            Dim kw = t.Kw
            If depth = 0 AndAlso cur.Count > 0 AndAlso StatementStarts.Contains(kw) Then
                Dim prev = cur(cur.Count - 1)
                Dim prevKw = prev.Kw
                Dim isNew = True
                Select Case kw
                    Case "SELECT"
                        If prevKw = "UNION" OrElse prevKw = "ALL" OrElse prevKw = "EXCEPT" OrElse prevKw = "INTERSECT" OrElse prev.Is_("(") Then isNew = False
                        If (first = "INSERT" OrElse first = "WITH") AndAlso Not bodySeen Then isNew = False : bodySeen = True
                    Case "INSERT", "UPDATE", "DELETE"
                        If first = "WITH" AndAlso Not bodySeen Then isNew = False : bodySeen = True
                    Case "SET"
                        If first = "UPDATE" AndAlso Not bodySeen Then isNew = False : bodySeen = True
                    Case "WITH"
                        If i + 1 < toks.Count AndAlso toks(i + 1).Is_("(") Then isNew = False
                    Case "END", "ELSE"
                        If caseDepth > 0 Then isNew = False
                    Case "BEGIN"
                        If first = "BEGIN" Then isNew = True
                End Select
                If first = "BEGIN" OrElse first = "END" OrElse first = "ELSE" Then
                    ' BEGIN TRAN / COMMIT TRAN keep their words; a block BEGIN stands alone
                    isNew = True
                End If
                If isNew Then flush()
            End If
            If kw = "VALUES" AndAlso first = "INSERT" AndAlso depth = 0 Then bodySeen = True
            If kw = "CASE" Then caseDepth += 1
            If kw = "END" AndAlso caseDepth > 0 Then caseDepth -= 1
            If t.Is_("(") Then depth += 1
            If t.Is_(")") Then depth -= 1
            If cur.Count = 0 Then first = kw
            cur.Add(t)
            ' words that finish BEGIN TRAN, COMMIT TRAN and the like belong to them
            If (first = "BEGIN" OrElse first = "END" OrElse first = "ELSE") AndAlso cur.Count = 1 Then
                Dim nxt = If(i + 1 < toks.Count, toks(i + 1).Kw, "")
                If first = "BEGIN" AndAlso (nxt = "TRAN" OrElse nxt = "TRANSACTION") Then first = "BEGINTRAN"
            End If
        Next
        flush()
        Return result
    End Function
End Module
