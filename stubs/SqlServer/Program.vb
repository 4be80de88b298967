' Stand-in for SQL Server: start-up (arguments, databases from src/Database/*.sql) and the TDS listener on 127.0.0.1.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class ServerConfig
    Public DataFolder As String
    Private ReadOnly _columns As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _lock As New Object()

    Public Function Databases() As List(Of String)
        Return Directory.GetFiles(DataFolder, "*.db").Select(Function(f) Path.GetFileNameWithoutExtension(f)).ToList()
    End Function

    Public Function IsDatabase(name As String) As Boolean
        Return Databases().Any(Function(d) d.Equals(name, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Function CanonicalName(name As String) As String
        Dim hit = Databases().FirstOrDefault(Function(d) d.Equals(name, StringComparison.OrdinalIgnoreCase))
        If hit Is Nothing Then Throw New SqlError("Cannot open database """ & name & """ requested by the login.", 4060)
        Return hit
    End Function

    ''' <summary>All client connections to one database share one SQLite connection, so that a write on one
    ''' client connection never waits on another one's open transaction (SQLite has one writer per file).
    ''' Batches run one at a time under Lock; Owner is the session whose transaction is open.</summary>
    Public Class SharedDb
        Public Connection As SqliteConnection
        Public ReadOnly Lock As New Object()
        Public Owner As Object
    End Class

    Private ReadOnly _shared As New Dictionary(Of String, SharedDb)(StringComparer.OrdinalIgnoreCase)

    Public Function GetShared(database As String) As SharedDb
        SyncLock _shared
            Dim db As SharedDb = Nothing
            If Not _shared.TryGetValue(database, db) Then
                db = New SharedDb With {.Connection = Open(database)}
                _shared(database) = db
            End If
            Return db
        End SyncLock
    End Function

    Private Sub DropShared()
        SyncLock _shared
            For Each db In _shared.Values
                db.Connection.Dispose()
            Next
            _shared.Clear()
        End SyncLock
    End Sub

    ''' <summary>A SQLite connection to one database, the others attached under their names.</summary>
    Public Function Open(database As String) As SqliteConnection
        Dim c As New SqliteConnection("Data Source=" & Path.Combine(DataFolder, database & ".db") & ";Pooling=False")
        c.Open()
        SqlValues.Register(c)
        Using cmd = c.CreateCommand()
            cmd.CommandText = "PRAGMA busy_timeout = 10000; PRAGMA journal_mode = WAL;"
            cmd.ExecuteNonQuery()
            For Each other In Databases()
                If other.Equals(database, StringComparison.OrdinalIgnoreCase) Then Continue For
                cmd.CommandText = "ATTACH DATABASE $f AS """ & other & """"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("$f", Path.Combine(DataFolder, other & ".db"))
                cmd.ExecuteNonQuery()
            Next
        End Using
        Return c
    End Function

    ''' <summary>Declared types of the columns of every table by column name: they tell string + from numeric +
    ''' and type computed result columns.</summary>
    Public Sub LoadColumns()
        SyncLock _lock
            For Each d In Databases()
                Using c As New SqliteConnection("Data Source=" & Path.Combine(DataFolder, d & ".db") & ";Pooling=False")
                    c.Open()
                    Using cmd = c.CreateCommand()
                        cmd.CommandText = "SELECT p.name, p.type FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table','view')"
                        Using r = cmd.ExecuteReader()
                            While r.Read()
                                If Not _columns.ContainsKey(r.GetString(0)) Then _columns(r.GetString(0)) = r.GetString(1).ToLowerInvariant()
                            End While
                        End Using
                    End Using
                End Using
            Next
        End SyncLock
    End Sub

    Public Function DeclOf(name As String) As String
        SyncLock _lock
            Dim d As String = Nothing
            Return If(_columns.TryGetValue(name, d), d, Nothing)
        End SyncLock
    End Function

    ''' <summary>Creates a database from its script, batch by batch (GO lines).</summary>
    Public Sub CreateDatabase(name As String, script As String)
        Dim file = Path.Combine(DataFolder, name & ".db")
        Using c As New SqliteConnection("Data Source=" & file & ";Pooling=False")
            c.Open()
        End Using
        Using s As New Session(Me, name)
            ' A GO line carrying a repeat count, which sqlcmd accepts, does not match this pattern
            ' and stays inside the batch text instead of repeating the batch.
            Dim batches = Text.RegularExpressions.Regex.Split(script, "^\s*GO\s*;?\s*$", Text.RegularExpressions.RegexOptions.Multiline Or Text.RegularExpressions.RegexOptions.IgnoreCase)
            For Each b In batches
                If b.Trim() = "" Then Continue For
                Try
                    s.ExecuteBatch(b, New Dictionary(Of String, Object)(), New List(Of StatementResult))
                Catch ex As Exception
                    Console.Error.WriteLine(name & ": " & ex.Message)
                End Try
            Next
        End Using
        ' connections opened before this database existed do not have it attached
        DropShared()
        LoadColumns()
    End Sub
End Class

Module Program
    Function Main(args As String()) As Integer
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        ' The default port is 14330 rather than SQL Server's usual 1433, and --port changes it.
        Dim port = 14330
        Dim data = "data"
        Dim scripts As String = Nothing
        For i = 0 To args.Length - 2
            Select Case args(i)
                Case "--port" : port = Integer.Parse(args(i + 1))
                Case "--data" : data = args(i + 1)
                Case "--scripts" : scripts = args(i + 1)
            End Select
        Next
        If scripts Is Nothing Then
            Dim d = New DirectoryInfo(Directory.GetCurrentDirectory())
            While d IsNot Nothing AndAlso Not Directory.Exists(Path.Combine(d.FullName, "src", "Database"))
                d = d.Parent
            End While
            If d IsNot Nothing Then scripts = Path.Combine(d.FullName, "src", "Database")
        End If
        Dim server As New ServerConfig With {.DataFolder = Path.GetFullPath(data)}
        Directory.CreateDirectory(server.DataFolder)
        server.LoadColumns()
        If scripts IsNot Nothing AndAlso Directory.Exists(scripts) Then
            ' the master database first: the company script may refer to it
            For Each f In Directory.GetFiles(scripts, "*.sql").OrderBy(Function(x) If(x.ToUpperInvariant().Contains("MASTER"), 0, 1))
                Dim name = Path.GetFileNameWithoutExtension(f)
                If File.Exists(Path.Combine(server.DataFolder, name & ".db")) Then Continue For
                Console.WriteLine("creating database " & name & " from " & f)
                server.CreateDatabase(name, File.ReadAllText(f))
            Next
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port & ", data in " & server.DataFolder)
        Do
            Dim client = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim conn As New TdsConnection(client, server)
            Dim th As New Thread(AddressOf conn.Run) With {.IsBackground = True}
            th.Start()
        Loop
    End Function
End Module
