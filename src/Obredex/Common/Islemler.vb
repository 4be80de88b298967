' Reads DNMASTER..TKULDETAY (KULKOD, KULADI, KULSEVNO, KULDEPARTMAN, KULYETKIKOD, KULKISITKOD, KULACIKLAMA1,
' KULISYKOD) for the logged-in user and the user list.
Imports System.Data.SqlClient

Namespace ObredexCommon

    ''' <summary>
    ''' The logged-in state every screen reads: the shared open command on the company database, the database
    ''' names, the user and the licensed modules.
    ''' </summary>
    Public Module Islemler
        ''' <summary>The shared open command; its connection's default database is the company database.</summary>
        Public Command As SqlCommand
        Public SirketName As String = ""
        Public MasterName As String = ""
        Public KulKod As Integer
        Public KulAdi As String = ""
        Public KulSevNo As Integer
        Public KulDepartman As String = ""
        Public KulInfo As New KullaniciBilgisi
        ''' <summary>All users (KULKOD, KULADI) for the user lookups.</summary>
        Public DtKullanicilar As New DataTable
        Public LayoutPath As String = ""
        Public ApplicationName As String = "DortaNex"
        Public HaneBoy As New HaneBoyBilgisi
        Public CalismaTarihi As Date = Today
        Public Ozellikler As New SirketOzellikleri
        ''' <summary>The licensed modules. This program is granted none.</summary>
        Public ReadOnly Config As New List(Of Lisans) From {New Lisans}

        ''' <summary>
        ''' Opens Command on the company database and loads the user kulKod from the master database.
        ''' </summary>
        Public Sub Giris(connectionString As String, sirketName As String, masterName As String, kulKod As Integer, layoutPath As String)
            Dim Baglanti As New SqlConnection(connectionString)
            Baglanti.Open()
            Command = New SqlCommand With {.Connection = Baglanti}
            Islemler.SirketName = sirketName
            Islemler.MasterName = masterName
            Islemler.LayoutPath = layoutPath
            Islemler.KulKod = kulKod

            Command.Parameters.Clear()
            Command.CommandText = "SELECT * FROM " & masterName & "..TKULDETAY WITH(NOLOCK) WHERE KULKOD=@KULKOD"
            Command.Parameters.AddWithValue("@KULKOD", kulKod)
            Dim Kullanici As New DataTable
            Using Oku As New SqlDataAdapter(Command)
                Oku.Fill(Kullanici)
            End Using
            Command.Parameters.Clear()
            If Kullanici.Rows.Count = 0 Then Throw New InvalidOperationException("Kullanıcı Bulunamadı (" & kulKod & ") ...")
            Dim Satir = Kullanici.Rows(0)
            KulAdi = Satir("KULADI").ToString.Trim
            KulSevNo = Val(Satir("KULSEVNO").ToString)
            KulDepartman = Satir("KULDEPARTMAN").ToString.Trim
            KulInfo = New KullaniciBilgisi With {
                .KULYETKIKOD = Satir("KULYETKIKOD").ToString.Trim,
                .KULKISITKOD = Satir("KULKISITKOD").ToString.Trim,
                .KULACIKLAMA1 = Satir("KULACIKLAMA1").ToString.Trim}
            Ozellikler = New SirketOzellikleri With {.IsyeriKodu = Satir("KULISYKOD").ToString.Trim}

            Command.CommandText = "SELECT KULKOD, KULADI FROM " & masterName & "..TKULDETAY WITH(NOLOCK) ORDER BY KULADI"
            DtKullanicilar = New DataTable
            Using Oku As New SqlDataAdapter(Command)
                Oku.Fill(DtKullanicilar)
            End Using
        End Sub
    End Module

    Public Class KullaniciBilgisi
        ''' <summary>The rights group of the user (DNMASTER..TYETKI).</summary>
        Public Property KULYETKIKOD As String = ""
        ''' <summary>The record restriction group of the user (DNMASTER..TKISIT).</summary>
        Public Property KULKISITKOD As String = ""
        ''' <summary>"1" lets the user see every user's activities.</summary>
        Public Property KULACIKLAMA1 As String = ""
    End Class

    ''' <summary>Digits shown after the decimal point.</summary>
    Public Class HaneBoyBilgisi
        Public Property Miktar As Integer = 2
    End Class

    Public Class SirketOzellikleri
        Public Property IsyeriKodu As String = ""
    End Class

    ''' <summary>
    ''' A licence: one flag per module. Nothing sets them, so every module beyond this one stays off.
    ''' </summary>
    Public Class Lisans
        Public ReadOnly Property MdlCari As Boolean
        Public ReadOnly Property MdlCrm As Boolean
        Public ReadOnly Property MdlSiparis As Boolean
        Public ReadOnly Property MdlSatisSonrasiDestek As Boolean
        Public ReadOnly Property MdlIrsaliye As Boolean
        Public ReadOnly Property MdlObredexTeklif As Boolean
        Public ReadOnly Property MdlTeklif As Boolean
        Public ReadOnly Property MdlFatura As Boolean
        Public ReadOnly Property MdlFinansKasa As Boolean
        Public ReadOnly Property MdlFinansBanka As Boolean
        Public ReadOnly Property MdlFinansCekSenet As Boolean
    End Class

End Namespace
