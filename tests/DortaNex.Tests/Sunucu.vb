Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports ObredexCommon

''' <summary>
''' One SQL Server stand-in for the whole test run (a free port on 127.0.0.1, a fresh data folder), with Islemler filled
''' through the start's own login code.
''' </summary>
Public Class Sunucu
    Implements IDisposable

    Private ReadOnly Islem As Process
    Public ReadOnly Baglanti As String

    Public Sub New()
        Dim Kok = AppDomain.CurrentDomain.BaseDirectory
        ' Climbs parent folders from the test output folder until it finds the one holding
        ' DortaNex.sln, which anchors the stub and script paths below.
        Do Until File.Exists(Path.Combine(Kok, "DortaNex.sln"))
            Kok = Path.GetDirectoryName(Kok.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        ' Binding to port 0 lets the OS pick a free loopback port; the listener is stopped again
        ' so the server process can bind that port itself.
        Dim Dinleyici As New TcpListener(IPAddress.Loopback, 0)
        Dinleyici.Start()
        Dim Port = CType(Dinleyici.LocalEndpoint, IPEndPoint).Port
        Dinleyici.Stop()
        Dim Veri = Path.Combine(Path.GetTempPath(), "dortanex-test-" & Guid.NewGuid.ToString("N"))
        Dim Dll = Path.Combine(Kok, "stubs", "SqlServer", "bin", "Debug", "net10.0", "SqlServer.dll")
        If Not File.Exists(Dll) Then Throw New FileNotFoundException("Önce 'dotnet build DortaNex.sln' ile SQL Server stand-in'i derleyiniz.", Dll)
        Islem = Process.Start(New ProcessStartInfo("dotnet", $"""{Dll}"" --port {Port} --data ""{Veri}"" --scripts ""{Path.Combine(Kok, "src", "Database")}""") With {.UseShellExecute = False})
        Baglanti = $"Data Source=127.0.0.1,{Port};Initial Catalog=DNSIRKET;User ID=sa;Password=dortanex;Pooling=false"
        ' Polls up to 300 times at 100 ms (about 30 s) until a TCP connect succeeds; if none does,
        ' the loop just ends and the login below is what fails.
        For Deneme = 1 To 300
            Try
                Using Istemci As New TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Directory.CreateDirectory(Path.Combine(Veri, "Layout"))
        ' Runs only once the port answers; Deger later works on Islemler.Command.Connection.
        Islemler.Giris(Baglanti, "DNSIRKET", "DNMASTER", 1, Path.Combine(Veri, "Layout"))
    End Sub

    ''' <summary>Runs one statement on the shared connection and returns the first value.</summary>
    Public Function Deger(Sql As String, ParamArray Degerler() As Object) As Object
        Using Komut As New SqlClient.SqlCommand(Sql, Islemler.Command.Connection)
            ' Values bind by position as @p0, @p1, …, so a query such as "SELECT COUNT(*) FROM T
            ' WHERE A=@p0" with one value 5 gets @p0 = 5.
            For i = 0 To Degerler.Length - 1
                Komut.Parameters.AddWithValue("@p" & i, Degerler(i))
            Next
            Return Komut.ExecuteScalar()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops the server process if it is still running.
        If Not Islem.HasExited Then Islem.Kill()
    End Sub
End Class

''' <summary>
''' xUnit gives test classes marked Collection("Sunucu") one shared Sunucu, created before them and
''' disposed after them.
''' </summary>
<CollectionDefinition("Sunucu")>
Public Class SunucuKoleksiyonu
    Implements ICollectionFixture(Of Sunucu)
End Class
