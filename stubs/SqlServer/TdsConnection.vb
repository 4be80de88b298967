' Stand-in for SQL Server: one client connection speaking TDS (PRELOGIN, LOGIN7, SQL batch, RPC, transaction requests).
Imports System.Net.Sockets
Imports System.Numerics

''' <summary>
''' Serves one client connection by imitating enough of a SQL Server endpoint for SqlClient. A
''' background thread reassembles incoming TDS messages into a queue, and Run takes them one at a
''' time, dispatches on the packet type, builds the reply tokens in a memory buffer and splits that
''' buffer into packets sized by the login. Statements and transactions go to a Session object, and
''' TdsReader decodes the values of RPC parameters. Unlike SQL Server, the user name and password
''' are never read or checked, so any login to a database that Session can open succeeds.
''' </summary>
Public Class TdsConnection
    Private ReadOnly _client As TcpClient
    Private ReadOnly _stream As NetworkStream
    Private ReadOnly _server As ServerConfig
    Private _packetSize As Integer = 4096
    Private _tdsVersion As UInteger = &H74000004UI
    Private _session As Session
    Private _out As MemoryStream
    Private _tranId As Long

    ' Turkish is not assumed on the client: Latin1 (code page 1252) is the default collation it is told.
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub New(client As TcpClient, server As ServerConfig)
        _client = client
        _stream = client.GetStream()
        _server = server
    End Sub

    ' Requests are read on their own thread, so that an attention (cancel) reaches a running batch.
    Private ReadOnly _inbox As New System.Collections.Concurrent.BlockingCollection(Of (Byte, Byte()))

    Private Sub ReadLoop()
        Try
            Do
                Dim type As Byte
                Dim data = ReadMessage(type)
                If data Is Nothing Then Exit Do
                If type = 6 AndAlso _session IsNot Nothing Then _session.Interrupt()
                _inbox.Add((type, data))
            Loop
        Catch ex As Exception
        End Try
        ' the client is gone: what it left running is stopped
        If _session IsNot Nothing Then _session.Interrupt()
        _inbox.Add((0, Nothing))
    End Sub

    Public Sub Run()
        Dim reader As New Threading.Thread(AddressOf ReadLoop) With {.IsBackground = True}
        reader.Start()
        Try
            Do
                Dim msg = _inbox.Take()
                Dim type = msg.Item1
                Dim data = msg.Item2
                If data Is Nothing Then Exit Do
                _out = New MemoryStream()
                Select Case type
                    Case &H12 : Prelogin(data)
                    Case &H10 : Login(data)
                    Case 1 : SqlBatch(data)
                    Case 3 : Rpc(data)
                    Case &HE : TransactionRequest(data)
                    Case 6 : WriteDone(&HFD, &H20, 0, 0)
                    Case Else
                        WriteError("Unsupported TDS packet type " & type)
                        WriteDone(&HFD, 2, 0, 0)
                End Select
                Send()
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As Exception
            Console.Error.WriteLine("connection: " & ex.ToString())
        Finally
            If _session IsNot Nothing Then _session.Dispose()
            _client.Close()
        End Try
    End Sub

    ' ---- packets ----

    Private Function ReadExact(n As Integer) As Byte()
        Dim buf(n - 1) As Byte
        Dim got = 0
        While got < n
            Dim r = _stream.Read(buf, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return buf
    End Function

    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim ms As New MemoryStream()
        Do
            Dim hdr = ReadExact(8)
            If hdr Is Nothing Then Return Nothing
            type = hdr(0)
            Dim len = (CInt(hdr(2)) << 8) Or hdr(3)
            If len > 8 Then
                Dim body = ReadExact(len - 8)
                If body Is Nothing Then Return Nothing
                ms.Write(body, 0, body.Length)
            End If
            If (hdr(1) And 1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Private Sub Send()
        Dim data = _out.ToArray()
        Dim max = _packetSize - 8
        Dim pos = 0
        Dim id As Byte = 1
        Do
            Dim n = Math.Min(max, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = 4
            pkt(1) = If(last, CByte(1), CByte(0))
            pkt(2) = CByte((n + 8) >> 8)
            pkt(3) = CByte((n + 8) And &HFF)
            pkt(6) = id
            Array.Copy(data, pos, pkt, 8, n)
            _stream.Write(pkt, 0, pkt.Length)
            pos += n
            id = CByte((id + 1) And &HFF)
            If last Then Exit Do
        Loop
    End Sub

    ' ---- writing helpers ----

    Private Sub W(b As Byte)
        _out.WriteByte(b)
    End Sub
    Private Sub W(b As Byte())
        _out.Write(b, 0, b.Length)
    End Sub
    Private Sub W16(v As Integer)
        W(BitConverter.GetBytes(CUShort(v And &HFFFF)))
    End Sub
    Private Sub W32(v As Integer)
        W(BitConverter.GetBytes(v))
    End Sub
    Private Sub W64(v As Long)
        W(BitConverter.GetBytes(v))
    End Sub
    Private Sub WBVarChar(s As String)
        W(CByte(s.Length))
        W(Encoding.Unicode.GetBytes(s))
    End Sub
    Private Sub WUSVarChar(s As String)
        W16(s.Length)
        W(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub WriteEnvChange(kind As Byte, newValue As String, oldValue As String)
        Dim body = 1 + 1 + newValue.Length * 2 + 1 + oldValue.Length * 2
        W(&HE3) : W16(body) : W(kind) : WBVarChar(newValue) : WBVarChar(oldValue)
    End Sub
    Private Sub WriteEnvChangeBytes(kind As Byte, newValue As Byte(), oldValue As Byte())
        W(&HE3) : W16(3 + newValue.Length + oldValue.Length) : W(kind)
        W(CByte(newValue.Length)) : W(newValue) : W(CByte(oldValue.Length)) : W(oldValue)
    End Sub

    Private ReadOnly Property WideCounts As Boolean
        Get
            Return (_tdsVersion >> 24) >= &H72
        End Get
    End Property

    Private Sub WriteDone(token As Byte, status As Integer, curCmd As Integer, count As Long)
        W(token) : W16(status) : W16(curCmd)
        If WideCounts Then W64(count) Else W32(CInt(count))
    End Sub

    Private Sub WriteError(message As String, Optional number As Integer = 50000)
        Dim server = "DORTANEX"
        Dim len = 4 + 1 + 1 + 2 + message.Length * 2 + 1 + server.Length * 2 + 1 + If(WideCounts, 4, 2)
        W(&HAA) : W16(len) : W32(number) : W(1) : W(16)
        WUSVarChar(message) : WBVarChar(server) : W(0)
        ' Severity is always 16, state is always 1, the procedure name is empty and the line
        ' number is always 1, whatever the batch; SQL Server reports the real values for the
        ' failing statement.
        If WideCounts Then W32(1) Else W16(1)
    End Sub

    ' ---- requests ----

    Private Sub Prelogin(data As Byte())
        Dim opts As New List(Of (Byte, Byte()))
        opts.Add((0, New Byte() {15, 0, &H7, &HD0, 0, 0}))
        opts.Add((1, New Byte() {2}))
        opts.Add((2, New Byte() {0}))
        opts.Add((3, New Byte() {}))
        opts.Add((4, New Byte() {0}))
        Dim offset = opts.Count * 5 + 1
        For Each o In opts
            W(o.Item1) : W(CByte(offset >> 8)) : W(CByte(offset And &HFF))
            W(CByte(o.Item2.Length >> 8)) : W(CByte(o.Item2.Length And &HFF))
            offset += o.Item2.Length
        Next
        W(&HFF)
        For Each o In opts
            W(o.Item2)
        Next
    End Sub

    Private Shared Function LoginString(data As Byte(), at As Integer) As String
        Dim off = BitConverter.ToUInt16(data, at)
        Dim len = BitConverter.ToUInt16(data, at + 2)
        Return Encoding.Unicode.GetString(data, off, len * 2)
    End Function

    Private Sub Login(data As Byte())
        _tdsVersion = BitConverter.ToUInt32(data, 4)
        Dim size = BitConverter.ToInt32(data, 8)
        If size >= 512 AndAlso size <= 32767 Then _packetSize = size
        ' Only the database name is taken from LOGIN7. An empty name falls back to master here,
        ' whereas SQL Server would use the login's default database.
        Dim database = LoginString(data, 68)
        If database = "" Then database = "master"
        Try
            _session = New Session(_server, database)
        Catch ex As Exception
            WriteError("Cannot open database """ & database & """ requested by the login. " & ex.Message, 4060)
            WriteDone(&HFD, 2, 0, 0)
            Return
        End Try
        WriteEnvChange(1, _session.Database, "master")
        WriteEnvChangeBytes(7, Collation, New Byte() {})
        WriteEnvChange(2, "us_english", "")
        ' LOGINACK
        Dim prog = "Microsoft SQL Server"
        W(&HAD) : W16(1 + 4 + 1 + prog.Length * 2 + 4) : W(1)
        ' The TDS version the client sent is echoed unchanged in LOGINACK, where SQL Server
        ' answers with the version it negotiated.
        W(CByte(_tdsVersion >> 24)) : W(CByte((_tdsVersion >> 16) And &HFF)) : W(CByte((_tdsVersion >> 8) And &HFF)) : W(CByte(_tdsVersion And &HFF))
        WBVarChar(prog)
        W(15) : W(0) : W(&H7) : W(&HD0)
        WriteEnvChange(4, _packetSize.ToString(), _packetSize.ToString())
        WriteDone(&HFD, 0, 0, 0)
    End Sub

    Private Function SkipAllHeaders(data As Byte()) As Integer
        ' The ALL_HEADERS block is skipped without being read, so the transaction descriptor it
        ' carries has no effect here, unlike on SQL Server.
        If Not WideCounts OrElse data.Length < 4 Then Return 0
        Dim total = BitConverter.ToInt32(data, 0)
        If total >= 4 AndAlso total <= data.Length Then Return total
        Return 0
    End Function

    Private Sub SqlBatch(data As Byte())
        Dim pos = SkipAllHeaders(data)
        Dim text = Encoding.Unicode.GetString(data, pos, data.Length - pos)
        Execute(text, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase), False)
    End Sub

    Private Sub Execute(text As String, params As Dictionary(Of String, Object), rpc As Boolean)
        If _session Is Nothing Then
            WriteError("Not logged in.")
            WriteDone(&HFD, 2, 0, 0)
            Return
        End If
        Dim doneToken As Byte = If(rpc, CByte(&HFF), CByte(&HFD))
        Dim results As New List(Of StatementResult)
        Dim failure As String = Nothing
        Dim failNumber = 50000
        Try
            _session.ExecuteBatch(text, params, results)
        Catch ex As SqlError
            failure = ex.Message
            failNumber = ex.Number
        Catch ex As Exception
            failure = ex.Message
            Console.Error.WriteLine("sql error: " & ex.Message & vbLf & text)
        End Try
        For Each r In results
            If r.Columns IsNot Nothing Then
                WriteResultSet(r)
                WriteDone(doneToken, &H11, &HC1, r.Rows.Count)
            ElseIf r.RowCount >= 0 AndAlso Not _session.NoCount Then
                WriteDone(doneToken, &H11, r.CurCmd, r.RowCount)
            End If
        Next
        If failure IsNot Nothing Then
            WriteError(failure, failNumber)
            If rpc Then WriteDone(doneToken, &H3, 0, 0)
        End If
        If rpc Then
            W(&H79) : W32(If(failure Is Nothing, 0, -6))
            WriteDone(&HFE, If(failure Is Nothing, 0, 2), &HE0, 0)
        Else
            WriteDone(&HFD, If(failure Is Nothing, 0, 2), 0, 0)
        End If
    End Sub

    ' ---- RPC ----

    Private Sub Rpc(data As Byte())
        Dim r As New TdsReader(data, SkipAllHeaders(data))
        Dim nameLen = r.U16()
        Dim procName As String
        If nameLen = &HFFFF Then
            Dim procId = r.U16()
            procName = If(procId = 10, "sp_executesql", "#" & procId)
        Else
            procName = r.Str(nameLen)
        End If
        r.U16() ' option flags
        Dim values As New List(Of (String, Object))
        While r.Pos < data.Length
            Dim b = data(r.Pos)
            If b = &H80 OrElse b = &HFF Then Exit While
            Dim pname = r.Str(r.U8())
            r.U8() ' status
            values.Add((pname, r.TypedValue()))
        End While
        ' Any procedure other than sp_executesql fails with error 2812, including system
        ' procedures such as sp_prepare or sp_prepexec that SQL Server accepts.
        If Not procName.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            WriteError("Could not find stored procedure '" & procName & "'.", 2812)
            WriteDone(&HFE, 2, 0, 0)
            Return
        End If
        Dim text = If(values.Count > 0, CStr(values(0).Item2), "")
        Dim params As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        ' Starting at index 2 skips the second sp_executesql argument, the parameter declaration
        ' string. Declared types and OUTPUT markers are therefore not checked, and no output
        ' values are returned as they would be by SQL Server.
        For i = 2 To values.Count - 1
            params(values(i).Item1) = values(i).Item2
        Next
        Execute(text, params, True)
    End Sub

    ' ---- transactions ----

    Private Sub TransactionRequest(data As Byte())
        Dim r As New TdsReader(data, SkipAllHeaders(data))
        Dim kind = r.U16()
        Dim ok = True
        Try
            Select Case kind
                Case 5 ' begin
                    _session.Begin()
                    _tranId += 1
                    WriteEnvChangeBytes(8, BitConverter.GetBytes(_tranId), New Byte() {})
                Case 7 ' commit
                    _session.Commit()
                    WriteEnvChangeBytes(9, New Byte() {}, BitConverter.GetBytes(_tranId))
                Case 8 ' rollback
                    _session.Rollback()
                    WriteEnvChangeBytes(10, New Byte() {}, BitConverter.GetBytes(_tranId))
                Case 9 ' save point: SQLite savepoints stand in
                    _session.SavePoint(r.Str(r.U8()))
                Case Else
                    ' DTC address and the like: nothing to do
            End Select
        Catch ex As Exception
            ok = False
            WriteError(ex.Message)
        End Try
        WriteDone(&HFD, If(ok, 0, 2), 0, 0)
    End Sub

    ' ---- result sets ----

    Private Sub WriteResultSet(r As StatementResult)
        Dim types = r.Columns.Select(Function(c, i) ColumnType.From(c.DeclType, c.Hint, r.Rows.Select(Function(row) row(i)))).ToArray()
        W(&H81) : W16(r.Columns.Count)
        For i = 0 To r.Columns.Count - 1
            ' Every column gets user type 0 and is flagged nullable, whatever the source column
            ' is; SQL Server reports each column's real nullability.
            If WideCounts Then W32(0) Else W16(0)
            W16(1) ' nullable
            Dim t = types(i)
            W(t.Token)
            Select Case t.Token
                Case &H26, &H68, &H6D, &H6F : W(CByte(t.Size))
                Case &H6A : W(CByte(t.Size)) : W(CByte(t.Precision)) : W(CByte(t.Scale))
                Case &HE7 : W16(t.Size) : W(Collation)
                Case &HA5 : W16(t.Size)
            End Select
            WBVarChar(r.Columns(i).Name)
        Next
        For Each row In r.Rows
            W(&HD1)
            For i = 0 To types.Length - 1
                WriteValue(types(i), row(i))
            Next
        Next
    End Sub

    Private Sub WritePlp(bytes As Byte())
        If bytes Is Nothing Then W64(-1) : Return
        W64(bytes.Length)
        If bytes.Length > 0 Then W32(bytes.Length) : W(bytes)
        W32(0)
    End Sub

    Private Sub WriteValue(t As ColumnType, v As Object)
        Dim value = t.Convert(v)
        Select Case t.Token
            Case &H26
                If value Is Nothing Then W(0) : Return
                W(CByte(t.Size))
                Dim l = CLng(value)
                Select Case t.Size
                    Case 1 : W(CByte(l And &HFF))
                    Case 2 : W16(CInt(l))
                    Case 4 : W32(CInt(l))
                    Case Else : W64(l)
                End Select
            Case &H68
                If value Is Nothing Then W(0) : Return
                W(1) : W(If(CBool(value), CByte(1), CByte(0)))
            Case &H6D
                If value Is Nothing Then W(0) : Return
                If t.Size = 4 Then
                    W(4) : W(BitConverter.GetBytes(CSng(value)))
                Else
                    W(8) : W(BitConverter.GetBytes(CDbl(value)))
                End If
            Case &H6F
                If value Is Nothing Then W(0) : Return
                Dim d = CDate(value)
                Dim days = (d.Date - New DateTime(1900, 1, 1)).Days
                Dim ticks = CUInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                W(8) : W32(days) : W(BitConverter.GetBytes(ticks))
            Case &H6A
                If value Is Nothing Then W(0) : Return
                Dim dv = Math.Round(CDec(value), t.Scale, MidpointRounding.AwayFromZero)
                Dim mant = BigInteger.Parse(Math.Abs(dv).ToString("F" & t.Scale, Globalization.CultureInfo.InvariantCulture).Replace(".", ""))
                Dim bytes(t.Size - 2) As Byte
                Dim mb = mant.ToByteArray()
                Array.Copy(mb, bytes, Math.Min(mb.Length, bytes.Length))
                W(CByte(t.Size)) : W(If(dv < 0, CByte(0), CByte(1))) : W(bytes)
            Case &HE7, &HA5
                Dim bytes = If(t.Token = &HE7 AndAlso value IsNot Nothing, Encoding.Unicode.GetBytes(CStr(value)), CType(value, Byte()))
                If t.Size = &HFFFF Then
                    WritePlp(bytes)
                ElseIf bytes Is Nothing Then
                    W16(&HFFFF)
                Else
                    W16(bytes.Length) : W(bytes)
                End If
        End Select
    End Sub
End Class

''' <summary>Reads the values of an RPC request.</summary>
Public Class TdsReader
    Private ReadOnly _d As Byte()
    Public Pos As Integer

    Public Sub New(data As Byte(), start As Integer)
        _d = data
        Pos = start
    End Sub

    Public Function U8() As Integer
        Pos += 1
        Return _d(Pos - 1)
    End Function
    Public Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(_d, Pos - 2)
    End Function
    Public Function I32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(_d, Pos - 4)
    End Function
    Public Function Bytes(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Array.Copy(_d, Pos, b, 0, n)
        Pos += n
        Return b
    End Function
    Public Function Str(chars As Integer) As String
        Dim s = Encoding.Unicode.GetString(_d, Pos, chars * 2)
        Pos += chars * 2
        Return s
    End Function

    Private Function Plp() As Byte()
        Dim total = BitConverter.ToUInt64(_d, Pos)
        Pos += 8
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(_d, Pos, n)
            Pos += n
        Loop
        Return ms.ToArray()
    End Function

    Private Shared Function Varchar(b As Byte(), collation As Byte()) As String
        If b Is Nothing Then Return Nothing
        Dim lcid = collation(0) Or (CInt(collation(1)) << 8) Or ((CInt(collation(2)) And &HF) << 16)
        Dim cp = 1252
        Try
            cp = Globalization.CultureInfo.GetCultureInfo(lcid).TextInfo.ANSICodePage
        Catch
        End Try
        Return Encoding.GetEncoding(cp).GetString(b)
    End Function

    Private Shared Function FromDateTime(days As Integer, ticks As Long) As DateTime
        Return New DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3))
    End Function

    ''' <summary>TYPE_INFO followed by its value, as SqlClient writes a parameter.</summary>
    Public Function TypedValue() As Object
        Dim token = U8()
        Select Case token
            Case &H1F : Return Nothing
            Case &H30 : Return CLng(U8())
            Case &H32 : Return U8() <> 0
            Case &H34 : Return CLng(BitConverter.ToInt16(Bytes(2), 0))
            Case &H38 : Return CLng(I32())
            Case &H7F : Return BitConverter.ToInt64(Bytes(8), 0)
            Case &H3B : Return CDbl(BitConverter.ToSingle(Bytes(4), 0))
            Case &H3E : Return BitConverter.ToDouble(Bytes(8), 0)
            Case &H3D
                Dim days = I32()
                Return FromDateTime(days, BitConverter.ToUInt32(Bytes(4), 0))
            Case &H3A
                Dim days = U16()
                Return New DateTime(1900, 1, 1).AddDays(days).AddMinutes(U16())
            Case &H3C : Return CDec(BitConverter.ToInt64(SwapMoney(Bytes(8)), 0)) / 10000D
            Case &H7A : Return CDec(I32()) / 10000D
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                U8()
                Dim len = U8()
                If len = 0 Then Return Nothing
                Dim b = Bytes(len)
                Select Case token
                    Case &H26
                        Select Case len
                            Case 1 : Return CLng(b(0))
                            Case 2 : Return CLng(BitConverter.ToInt16(b, 0))
                            Case 4 : Return CLng(BitConverter.ToInt32(b, 0))
                            Case Else : Return BitConverter.ToInt64(b, 0)
                        End Select
                    Case &H68 : Return b(0) <> 0
                    Case &H6D : Return If(len = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
                    Case &H6E : Return If(len = 4, CDec(BitConverter.ToInt32(b, 0)) / 10000D, CDec(BitConverter.ToInt64(SwapMoney(b), 0)) / 10000D)
                    Case &H6F
                        If len = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                        Return FromDateTime(BitConverter.ToInt32(b, 0), BitConverter.ToUInt32(b, 4))
                    Case Else : Return New Guid(b).ToString()
                End Select
            Case &H6A, &H6C, &H37, &H3F
                U8()
                U8()
                Dim scale = U8()
                Dim len = U8()
                If len = 0 Then Return Nothing
                Dim sign = U8()
                Dim mb = Bytes(len - 1)
                Dim mant = New BigInteger(mb.Concat(New Byte() {0}).ToArray())
                Dim d = CDec(mant) / CDec(Math.Pow(10, scale))
                Return If(sign = 0, -d, d)
            Case &H28
                Dim len = U8()
                If len = 0 Then Return Nothing
                Dim b = Bytes(3)
                Return New DateTime(1, 1, 1).AddDays(b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16))
            Case &H29, &H2A, &H2B
                Dim scale = U8()
                Dim len = U8()
                If len = 0 Then Return Nothing
                Dim b = Bytes(len)
                Dim tlen = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim t As Long = 0
                For i = tlen - 1 To 0 Step -1
                    t = (t << 8) Or b(i)
                Next
                Dim time = TimeSpan.FromTicks(t * CLng(Math.Pow(10, 7 - scale)))
                If token = &H29 Then Return New DateTime(1900, 1, 1).Add(time)
                Dim days = b(tlen) Or (CInt(b(tlen + 1)) << 8) Or (CInt(b(tlen + 2)) << 16)
                Return New DateTime(1, 1, 1).AddDays(days).Add(time)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim maxLen = U16()
                Dim coll As Byte() = Nothing
                If token = &HE7 OrElse token = &HEF OrElse token = &HA7 OrElse token = &HAF Then coll = Bytes(5)
                Dim b As Byte()
                If maxLen = &HFFFF Then
                    b = Plp()
                Else
                    Dim len = U16()
                    b = If(len = &HFFFF, Nothing, Bytes(len))
                End If
                Select Case token
                    Case &HE7, &HEF : Return If(b Is Nothing, Nothing, Encoding.Unicode.GetString(b))
                    Case &HA7, &HAF : Return Varchar(b, coll)
                    Case Else : Return b
                End Select
            Case &H23, &H63, &H22
                I32()
                Dim coll As Byte() = Nothing
                If token <> &H22 Then coll = Bytes(5)
                Dim len = I32()
                If len = -1 Then Return Nothing
                Dim b = Bytes(len)
                Select Case token
                    Case &H63 : Return Encoding.Unicode.GetString(b)
                    Case &H23 : Return Varchar(b, coll)
                    Case Else : Return b
                End Select
            Case Else
                ' Parameter types outside this list, such as xml, sql_variant and table-valued
                ' parameters, are refused here, although SQL Server accepts them.
                Throw New SqlError("Unsupported parameter type 0x" & token.ToString("X2"))
        End Select
    End Function

    Private Shared Function SwapMoney(b As Byte()) As Byte()
        Return b.Skip(4).Take(4).Concat(b.Take(4)).ToArray()
    End Function
End Class
