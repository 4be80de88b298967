' Stand-in for SQL Server: one connection's database, variables and transaction; runs batches statement by statement on SQLite.
Imports SQLitePCL
Imports System.Runtime.CompilerServices

Public Class ResultColumn
    Public Name As String
    Public DeclType As String
    Public Hint As String
End Class

Public Class StatementResult
    Public Columns As List(Of ResultColumn)
    Public Rows As New List(Of Object())
    Public RowCount As Long = -1
    Public CurCmd As Integer
End Class

Public Class Variable
    Public Type As String
    Public Value As Object

    Public Sub New(type As String, value As Object)
        Me.Type = type
        Me.Value = value
    End Sub
End Class

Public Class Session
    Implements IDisposable

    Private ReadOnly _server As ServerConfig
    Private ReadOnly _db As ServerConfig.SharedDb
    Private ReadOnly _conn As SqliteConnection
    Private _inTran As Boolean
    Private _fmtOnly As Boolean
    Private _rowCount As Long
    Public NoCount As Boolean
    Public ReadOnly Property Database As String

    Public Sub New(server As ServerConfig, database As String)
        _server = server
        Me.Database = server.CanonicalName(database)
        _db = server.GetShared(Me.Database)
        _conn = _db.Connection
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _inTran Then Rollback()
    End Sub

    ' ---- transactions ----

    Private Sub Exec(sql As String)
        Using cmd = _conn.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' A transaction begun while another client connection's is open becomes a savepoint inside it (all client
    ' connections share one SQLite connection): it never waits, and its rollback undoes only its own work.
    Private _nested As Boolean

    Private ReadOnly Property SavePointName As String
        Get
            Return """tran_" & RuntimeHelpers.GetHashCode(Me) & """"
        End Get
    End Property

    Public Sub Begin()
        SyncLock _db.Lock
            ' A second BEGIN on the same session does nothing, so there is no nesting count: one
            ' COMMIT or ROLLBACK ends everything, whereas SQL Server needs a COMMIT for each BEGIN
            ' TRANSACTION.
            If _inTran Then Return
            _nested = _db.Owner IsNot Nothing
            If _nested Then Exec("SAVEPOINT " & SavePointName) Else Exec("BEGIN")
            If Not _nested Then _db.Owner = Me
            _inTran = True
        End SyncLock
    End Sub

    Private Sub EndTran(commit As Boolean)
        SyncLock _db.Lock
            If Not _inTran Then Return
            _inTran = False
            If Not _nested Then
                _db.Owner = Nothing
                Exec(If(commit, "COMMIT", "ROLLBACK"))
                Return
            End If
            ' the outer transaction may have ended first; then there is nothing left to end
            Try
                ' Unlike SQL Server, where each connection's transaction commits on its own, a
                ' nested commit only releases the savepoint: its work becomes durable when the
                ' owning session commits, and the owner's rollback discards it too.
                If Not commit Then Exec("ROLLBACK TO " & SavePointName)
                Exec("RELEASE " & SavePointName)
            Catch ex As SqliteException
            End Try
        End SyncLock
    End Sub

    Public Sub Commit()
        EndTran(True)
    End Sub

    Public Sub Rollback()
        EndTran(False)
    End Sub

    Public Sub SavePoint(name As String)
        SyncLock _db.Lock
            Exec("SAVEPOINT """ & name.Replace("""", "") & """")
        End SyncLock
    End Sub

    ' ---- batches ----

    Private _running As Boolean

    Public Sub ExecuteBatch(text As String, params As Dictionary(Of String, Object), results As List(Of StatementResult))
        SyncLock _db.Lock
            _running = True
            Try
                RunBatch(text, params, results)
            Finally
                _running = False
            End Try
        End SyncLock
    End Sub

    ''' <summary>Attention from the client: stops this session's running statement.</summary>
    Public Sub Interrupt()
        If _running Then raw.sqlite3_interrupt(_conn.Handle)
    End Sub

    Private Sub RunBatch(text As String, params As Dictionary(Of String, Object), results As List(Of StatementResult))
        Dim vars As New Dictionary(Of String, Variable)(StringComparer.OrdinalIgnoreCase)
        For Each p In params
            Dim name = If(p.Key.StartsWith("@"), p.Key, "@" & p.Key)
            vars(name) = New Variable("", ToSqlite(p.Value))
        Next
        Dim toks = Tokenize(text)
        ' functions and procedures of the scripts: their work is done in code (SqlValues.Register)
        If toks.Count > 1 AndAlso (toks(0).Kw = "CREATE" OrElse toks(0).Kw = "ALTER") AndAlso {"FUNCTION", "PROCEDURE", "PROC", "TRIGGER"}.Contains(toks(1).Kw) Then Return
        Dim stmts = SplitStatements(toks)
        Dim i = 0
        While i < stmts.Count
            RunUnit(stmts, i, vars, results, True)
        End While
    End Sub

    Private Shared Function IsBlockBegin(s As List(Of Tok)) As Boolean
        Return s(0).Kw = "BEGIN" AndAlso Not (s.Count > 1 AndAlso (s(1).Kw = "TRAN" OrElse s(1).Kw = "TRANSACTION"))
    End Function

    Private Sub RunUnit(stmts As List(Of List(Of Tok)), ByRef i As Integer, vars As Dictionary(Of String, Variable), results As List(Of StatementResult), run As Boolean)
        Dim s = stmts(i)
        If IsBlockBegin(s) Then
            i += 1
            While i < stmts.Count AndAlso Not (stmts(i)(0).Kw = "END" AndAlso stmts(i).Count = 1)
                RunUnit(stmts, i, vars, results, run)
            End While
            i += 1
            Return
        End If
        If s(0).Kw = "IF" Then
            Dim cond = run AndAlso Condition(s.GetRange(1, s.Count - 1), vars)
            i += 1
            If i < stmts.Count Then RunUnit(stmts, i, vars, results, run AndAlso cond)
            If i < stmts.Count AndAlso stmts(i)(0).Kw = "ELSE" Then
                If stmts(i).Count > 1 Then
                    stmts(i) = stmts(i).GetRange(1, stmts(i).Count - 1)
                Else
                    i += 1
                End If
                If i < stmts.Count Then RunUnit(stmts, i, vars, results, run AndAlso Not cond)
            End If
            Return
        End If
        If run Then RunStatement(s, vars, results)
        i += 1
    End Sub

    Private Function NewTranslator(vars As Dictionary(Of String, Variable)) As Translator
        Return New Translator(Database, _server,
            Function(name)
                Dim v As Variable = Nothing
                If Not vars.TryGetValue(name, v) Then Return False
                If v.Type <> "" Then Return Translator.IsTextType(v.Type)
                Return TypeOf v.Value Is String
            End Function)
    End Function

    Private Function Condition(toks As List(Of Tok), vars As Dictionary(Of String, Variable)) As Boolean
        Dim q As New List(Of Tok)(Tokenize("SELECT CASE WHEN"))
        q.AddRange(toks)
        q.AddRange(Tokenize("THEN 1 ELSE 0 END"))
        Dim r = RunSql(NewTranslator(vars).Translate(q), vars)
        Return r.Rows.Count > 0 AndAlso CLng(r.Rows(0)(0)) = 1
    End Function

    Private Function Evaluate(toks As List(Of Tok), vars As Dictionary(Of String, Variable)) As Object
        Dim q As New List(Of Tok) From {New Tok(TokKind.Word, "SELECT")}
        q.AddRange(toks)
        Dim r = RunSql(NewTranslator(vars).Translate(q), vars)
        Return If(r.Rows.Count > 0, r.Rows(0)(0), Nothing)
    End Function

    Private Shared Function Assign(v As Variable, value As Object) As Object
        If v.Type = "" Then Return value
        Return ConvertTo(value, v.Type)
    End Function

    Private Shared Function Split(toks As List(Of Tok), start As Integer, [end] As Integer) As List(Of List(Of Tok))
        Dim parts As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim depth = 0
        For k = start To [end] - 1
            Dim t = toks(k)
            If t.Is_("(") Then depth += 1
            If t.Is_(")") Then depth -= 1
            If depth = 0 AndAlso t.Is_(",") Then
                parts.Add(cur)
                cur = New List(Of Tok)
            Else
                cur.Add(t)
            End If
        Next
        parts.Add(cur)
        Return parts
    End Function

    Private Sub RunStatement(s As List(Of Tok), vars As Dictionary(Of String, Variable), results As List(Of StatementResult))
        vars("@__rowcount") = New Variable("", _rowCount)
        ' @@TRANCOUNT can only be 0 or 1 here, because Begin does not count nested BEGINs.
        vars("@__trancount") = New Variable("", If(_inTran, 1L, 0L))
        Dim kw = s(0).Kw
        Select Case kw
            Case "DECLARE"
                For Each part In Split(s, 1, s.Count)
                    If part.Count = 0 OrElse part(0).Kind <> TokKind.Var Then Continue For
                    Dim eq = part.FindIndex(Function(z) z.Is_("="))
                    Dim typeToks = If(eq < 0, part.Skip(1), part.Skip(1).Take(eq - 1)).Where(Function(z) z.Kw <> "AS").ToList()
                    Dim type = String.Concat(typeToks.Select(Function(z) z.Text))
                    If type.ToUpperInvariant().StartsWith("TABLE") Then Throw New SqlError("Table variables are not supported by this server.")
                    Dim v As New Variable(type, Nothing)
                    If eq > 0 Then v.Value = Assign(v, Evaluate(part.GetRange(eq + 1, part.Count - eq - 1), vars))
                    vars(part(0).Text) = v
                Next
            Case "SET"
                If s.Count > 2 AndAlso s(1).Kind = TokKind.Var Then
                    Dim v As Variable = Nothing
                    If Not vars.TryGetValue(s(1).Text, v) Then Throw New SqlError("Must declare the scalar variable """ & s(1).Text & """.", 137)
                    Dim value = Evaluate(s.GetRange(3, s.Count - 3), vars)
                    If s(2).Text = "+=" Then
                        ' A numeric += adds in Double, so it can pick up binary rounding that SQL
                        ' Server's decimal arithmetic would not, unless Assign converts it back to
                        ' a declared type.
                        value = If(TypeOf v.Value Is String OrElse TypeOf value Is String, ToText(v.Value) & ToText(value), CObj(CDbl(ToDecimal(v.Value)) + CDbl(ToDecimal(value))))
                    End If
                    v.Value = Assign(v, value)
                ElseIf s.Count > 2 Then
                    Dim opt = s(1).Kw
                    Dim onOff = s(s.Count - 1).Kw = "ON"
                    If opt = "NOCOUNT" Then NoCount = onOff
                    ' Every other SET option, such as XACT_ABORT or DATEFORMAT, is accepted and
                    ' ignored.
                    If opt = "FMTONLY" Then _fmtOnly = onOff
                End If
            Case "BEGIN"
                Begin()
            Case "COMMIT"
                Commit()
            Case "ROLLBACK"
                Rollback()
            ' These do nothing here: USE does not switch the session's database, PRINT sends no
            ' message, and RETURN does not stop the batch, so the statements after it still run.
            Case "USE", "PRINT", "GO", "RETURN", "ELSE", "END"
            Case "CREATE"
                Dim what = s(1).Kw
                If what = "TABLE" Then
                    RunDdl(Ddl.CreateTable(s, NewTranslator(vars)), vars)
                    _server.LoadColumns()
                ElseIf what = "INDEX" OrElse what = "UNIQUE" OrElse what = "NONCLUSTERED" OrElse what = "CLUSTERED" Then
                    RunDdl(Ddl.CreateIndex(s, NewTranslator(vars)), vars)
                ElseIf what = "VIEW" Then
                    RunSql(NewTranslator(vars).Translate(s), vars)
                End If
                ' functions, procedures and databases: functions are registered in code (SqlValues.Register)
            Case "ALTER", "DROP", "TRUNCATE"
                If kw = "TRUNCATE" Then
                    s = New List(Of Tok)(Tokenize("DELETE FROM")).Concat(s.Skip(2)).ToList()
                End If
                ' ALTER TABLE adding a default or a constraint is skipped silently, so the table
                ' gets no such rule, unlike on SQL Server.
                If kw = "ALTER" AndAlso s.Any(Function(z) z.Kw = "DEFAULT" OrElse z.Kw = "CONSTRAINT") Then Return
                RunSql(NewTranslator(vars).Translate(s), vars)
                _server.LoadColumns()
            Case Else
                If kw = "SELECT" AndAlso IsAssignSelect(s) Then
                    AssignSelect(s, vars)
                    Return
                End If
                If _fmtOnly AndAlso kw <> "SELECT" AndAlso kw <> "WITH" Then Return
                Dim tr = NewTranslator(vars)
                Dim r = RunSql(tr.Translate(s), vars, tr.Hints)
                Select Case kw
                    Case "INSERT" : r.CurCmd = &HC3
                    Case "UPDATE" : r.CurCmd = &HC5
                    Case "DELETE" : r.CurCmd = &HC4
                    Case Else : r.CurCmd = &HC1
                End Select
                If r.Columns Is Nothing Then _rowCount = r.RowCount Else _rowCount = r.Rows.Count
                ' Under FMTONLY a SELECT still runs in full and its rows are dropped afterwards,
                ' while SQL Server returns only the column metadata without running it.
                If _fmtOnly Then r.Rows.Clear()
                results.Add(r)
        End Select
    End Sub

    Private Shared Function SelectListStart(s As List(Of Tok)) As Integer
        Dim k = 1
        If k < s.Count AndAlso (s(k).Kw = "DISTINCT" OrElse s(k).Kw = "ALL") Then k += 1
        If k < s.Count AndAlso s(k).Kw = "TOP" Then
            k += 1
            If s(k).Is_("(") Then k = Translator.FindClose(s, k)
            k += 1
        End If
        Return k
    End Function

    Private Shared Function IsAssignSelect(s As List(Of Tok)) As Boolean
        Dim k = SelectListStart(s)
        Return k + 1 < s.Count AndAlso s(k).Kind = TokKind.Var AndAlso (s(k + 1).Is_("=") OrElse s(k + 1).Is_("+="))
    End Function

    ' SELECT @a = x, @b = y FROM .. : the last row's values go into the variables
    Private Sub AssignSelect(s As List(Of Tok), vars As Dictionary(Of String, Variable))
        Dim k = SelectListStart(s)
        Dim fromAt = Translator.TopLevelIndex(s, "FROM", k)
        Dim listEnd = If(fromAt < 0, s.Count, fromAt)
        Dim names As New List(Of String)
        Dim q As New List(Of Tok)(s.GetRange(0, k))
        Dim first = True
        For Each item In Split(s, k, listEnd)
            names.Add(item(0).Text)
            If Not first Then q.Add(New Tok(TokKind.Op, ","))
            q.AddRange(item.Skip(2))
            first = False
        Next
        q.AddRange(s.Skip(listEnd))
        Dim r = RunSql(NewTranslator(vars).Translate(q), vars)
        ' With no row the variables keep their values as on SQL Server, but _rowCount is left as
        ' it was instead of becoming 0.
        If r.Rows.Count = 0 Then Return
        Dim row = r.Rows(r.Rows.Count - 1)
        For j = 0 To names.Count - 1
            Dim v As Variable = Nothing
            If Not vars.TryGetValue(names(j), v) Then Throw New SqlError("Must declare the scalar variable """ & names(j) & """.", 137)
            v.Value = Assign(v, row(j))
        Next
        _rowCount = r.Rows.Count
    End Sub

    Private Sub RunDdl(sqls As List(Of String), vars As Dictionary(Of String, Variable))
        For Each sql In sqls
            RunSql(sql, vars)
        Next
    End Sub

    ''' <summary>Runs SQLite text; a statement with columns gives a result set, others their changed-row count.</summary>
    Public Function RunSql(sql As String, vars As Dictionary(Of String, Variable), Optional hints As Dictionary(Of String, String) = Nothing) As StatementResult
        Dim result As New StatementResult()
        Dim db = _conn.Handle
        Dim rest = sql
        Do
            Dim stmt As sqlite3_stmt = Nothing
            Dim tail As String = Nothing
            Dim rc = raw.sqlite3_prepare_v2(db, rest, stmt, tail)
            If rc <> raw.SQLITE_OK Then Throw Failure(db, sql)
            If stmt Is Nothing OrElse stmt.IsInvalid Then Exit Do
            Try
                For p = 1 To raw.sqlite3_bind_parameter_count(stmt)
                    Dim name = raw.sqlite3_bind_parameter_name(stmt, p).utf8_to_string()
                    Dim v As Variable = Nothing
                    If Not vars.TryGetValue(name, v) Then Throw New SqlError("Must declare the scalar variable """ & name & """.", 137)
                    Bind(stmt, p, v.Value)
                Next
                Dim cols = raw.sqlite3_column_count(stmt)
                If cols > 0 Then
                    result.Columns = New List(Of ResultColumn)
                    For c = 0 To cols - 1
                        Dim name = raw.sqlite3_column_name(stmt, c).utf8_to_string()
                        ' an expression without alias has no name, as on SQL Server
                        If Not Text.RegularExpressions.Regex.IsMatch(name, "^[\p{L}_#][\p{L}\p{N}_@#$]*$") AndAlso Not sql.Contains(ChrW(34) & name & ChrW(34)) Then name = ""
                        Dim hint As String = Nothing
                        If hints IsNot Nothing AndAlso name <> "" Then hints.TryGetValue(name, hint)
                        result.Columns.Add(New ResultColumn With {.Name = name, .DeclType = raw.sqlite3_column_decltype(stmt, c).utf8_to_string(), .Hint = hint})
                    Next
                End If
                Do
                    rc = raw.sqlite3_step(stmt)
                    If rc = raw.SQLITE_DONE Then Exit Do
                    If rc <> raw.SQLITE_ROW Then Throw Failure(db, sql)
                    Dim row(cols - 1) As Object
                    For c = 0 To cols - 1
                        Select Case raw.sqlite3_column_type(stmt, c)
                            Case raw.SQLITE_INTEGER : row(c) = raw.sqlite3_column_int64(stmt, c)
                            Case raw.SQLITE_FLOAT : row(c) = raw.sqlite3_column_double(stmt, c)
                            Case raw.SQLITE_TEXT : row(c) = raw.sqlite3_column_text(stmt, c).utf8_to_string()
                            Case raw.SQLITE_BLOB : row(c) = raw.sqlite3_column_blob(stmt, c).ToArray()
                            Case Else : row(c) = Nothing
                        End Select
                    Next
                    result.Rows.Add(row)
                Loop
                If cols = 0 Then result.RowCount = raw.sqlite3_changes(db)
            Finally
                raw.sqlite3_finalize(stmt)
            End Try
            rest = tail
        Loop While rest IsNot Nothing AndAlso rest.Trim() <> ""
        Return result
    End Function

    ''' <summary>SQLite's error in SQL Server's words and number; the SQLite text goes to the log.</summary>
    Private Shared Function Failure(db As sqlite3, sql As String) As SqlError
        Dim msg = raw.sqlite3_errmsg(db).utf8_to_string()
        Console.Error.WriteLine("error: " & msg & vbLf & "  in: " & sql)
        Dim m = Text.RegularExpressions.Regex.Match(msg, "^(no such table|no such column|NOT NULL constraint failed|UNIQUE constraint failed): (.*)$")
        If m.Success Then
            Dim name = m.Groups(2).Value
            Select Case m.Groups(1).Value
                Case "no such table" : Return New SqlError("Invalid object name '" & name & "'.", 208)
                Case "no such column" : Return New SqlError("Invalid column name '" & name & "'.", 207)
                Case "NOT NULL constraint failed"
                    Dim p = name.Split("."c)
                    Return New SqlError("Cannot insert the value NULL into column '" & p.Last() & "', table '" & p.First() & "'; column does not allow nulls.", 515)
                ' Every UNIQUE failure becomes error 2627 with a primary-key message, also for a
                ' unique index, for which SQL Server raises 2601.
                Case Else : Return New SqlError("Violation of PRIMARY KEY constraint. Cannot insert duplicate key (" & name & ").", 2627)
            End Select
        End If
        Return New SqlError(msg)
    End Function

    Private Shared Sub Bind(stmt As sqlite3_stmt, i As Integer, v As Object)
        Select Case True
            Case v Is Nothing : raw.sqlite3_bind_null(stmt, i)
            Case TypeOf v Is Long : raw.sqlite3_bind_int64(stmt, i, CLng(v))
            Case TypeOf v Is Double : raw.sqlite3_bind_double(stmt, i, CDbl(v))
            Case TypeOf v Is Byte() : raw.sqlite3_bind_blob(stmt, i, CType(v, Byte()))
            Case Else : raw.sqlite3_bind_text(stmt, i, ToText(v))
        End Select
    End Sub
End Class
