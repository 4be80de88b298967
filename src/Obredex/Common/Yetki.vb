' Reads DNMASTER..TYETKI (YETKIKOD, YETKIMODUL, YETKINO): one row per right granted to a rights group.
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Enums

Namespace ObredexCommon.Obredex.Yetki

    ''' <summary>
    ''' The rights of the logged-in user's rights group (KULYETKIKOD). Each module's checker is called as
    ''' Yetki.Cari(code, show) and also names its codes (Yetki.Cari.Ekleyebilir).
    ''' </summary>
    Public Class Controls
        ''' <summary>
        ''' With an empty or Nothing group code, Kontrol never queries and refuses every right.
        ''' </summary>
        Private ReadOnly YetkiKod As String
        ''' <summary>
        ''' This is the caller's command. Each query borrows its connection and transaction, and a
        ''' Nothing command also makes every check refuse.
        ''' </summary>
        Private ReadOnly Komut As SqlCommand

        Public Sub New(yetkiKod As String, komut As SqlCommand)
            Me.YetkiKod = If(yetkiKod, "")
            Me.Komut = komut
        End Sub

        ''' <summary>
        ''' Every access builds a new checker bound to this object. Nothing is cached, so each right
        ''' that is asked costs one database query.
        ''' </summary>
        Public ReadOnly Property Cari As Cari
            Get
                Return New Cari(Me)
            End Get
        End Property
        Public ReadOnly Property Fatura As Fatura
            Get
                Return New Fatura(Me)
            End Get
        End Property
        Public ReadOnly Property Irsaliye As Irsaliye
            Get
                Return New Irsaliye(Me)
            End Get
        End Property
        Public ReadOnly Property Siparis As Siparis
            Get
                Return New Siparis(Me)
            End Get
        End Property
        Public ReadOnly Property Teklif As Teklif
            Get
                Return New Teklif(Me)
            End Get
        End Property
        Public ReadOnly Property ObredexTeklif As ObredexTeklif
            Get
                Return New ObredexTeklif(Me)
            End Get
        End Property
        Public ReadOnly Property Servis As Servis
            Get
                Return New Servis(Me)
            End Get
        End Property
        Public ReadOnly Property Crm As Crm
            Get
                Return New Crm(Me)
            End Get
        End Property

        ''' <summary>True when the group holds right no of the module; otherwise, when goster, says so.</summary>
        Friend Function Kontrol(modul As Moduller, no As Integer, goster As Boolean) As Boolean
            ' This stays False unless the query finds a match, which is how a missing code or
            ' command turns into a refusal.
            Dim Var As Boolean = False
            If YetkiKod <> "" AndAlso Komut IsNot Nothing Then
                ' The caller's connection is opened if needed and is not closed afterwards.
                If Komut.Connection.State = ConnectionState.Closed Then Komut.Connection.Open()
                ' Counting means a right granted twice still passes: a count of 2 gives True, just
                ' as 1 does.
                Using Sorgu As New SqlCommand("SELECT COUNT(*) FROM " & Islemler.MasterName & "..TYETKI WITH(NOLOCK) WHERE YETKIKOD=@KOD AND YETKIMODUL=@MODUL AND YETKINO=@NO", Komut.Connection, Komut.Transaction)
                    Sorgu.Parameters.AddWithValue("@KOD", YetkiKod)
                    Sorgu.Parameters.AddWithValue("@MODUL", CInt(modul))
                    Sorgu.Parameters.AddWithValue("@NO", no)
                    Var = CInt(Sorgu.ExecuteScalar()) > 0
                End Using
            End If
            ' The message appears only for a refusal that the caller asked to show; a granted
            ' right shows nothing.
            If Not Var AndAlso goster Then
                MessageBox.Show("Bu İşlem İçin Yetkiniz Bulunmamaktadır ...", Islemler.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return Var
        End Function
    End Class

    ''' <summary>A module's rights checker: Item(code, show) asks for one right.</summary>
    Public MustInherit Class YetkiGrubu
        ''' <summary>
        ''' This is the Controls object that created the checker, and every query goes through its
        ''' Kontrol.
        ''' </summary>
        Private ReadOnly Sahip As Controls
        Private ReadOnly Modul As Moduller

        Protected Sub New(sahip As Controls, modul As Moduller)
            Me.Sahip = sahip
            Me.Modul = modul
        End Sub

        ''' <summary>
        ''' Because this is the default property, Yetki.Cari(Cari.Kaydet, True) reads this Item. It
        ''' asks Kontrol for module Cari, right 3, and shows the refusal message if the right is not
        ''' held.
        ''' </summary>
        Default Public ReadOnly Property Item(kod As Integer, goster As Boolean) As Boolean
            Get
                Return Sahip.Kontrol(Modul, kod, goster)
            End Get
        End Property
    End Class

    ''' <summary>Account rights. Names for one right share its number.</summary>
    Public Class Cari
        Inherits YetkiGrubu
        ''' <summary>
        ''' Several names share one number, so Ekle and CariKartEkleme both ask for right 1, and a
        ''' check under either gives the same answer.
        ''' </summary>
        Public Const KartEkle As Integer = 1, Ekleyebilir As Integer = 1, Ekle As Integer = 1, CariKartEkleme As Integer = 1
        Public Const Potansiyel_Musteri_Adayi As Integer = 2, NitelikliEkleyebilir As Integer = 2
        Public Const Kaydet As Integer = 3
        Public Const KartOkuma As Integer = 5, Liste As Integer = 5, Bakabilir As Integer = 5, CariKartListe As Integer = 5
        Public Const PotansiyelKartOkuma As Integer = 6, Potansiyel As Integer = 6, NitelikliBakabilir As Integer = 6
        Public Const Cari_Silme As Integer = 7
        Public Const Potansiyel_Musteri_Silme As Integer = 8
        ''' <summary>
        ''' Three names for right 9.
        ''' </summary>
        Public Const Ekstre As Integer = 9, Cari_Hesap_Dokumu As Integer = 9, rprEkstre As Integer = 9
        Public Const CariLoglari As Integer = 10
        Public Const FisListele As Integer = 11, CariFisListesi As Integer = 11, CariHareketler As Integer = 11
        Public Const EskiCariFis As Integer = 12, Cari_Islem_Kartina_Girme As Integer = 12
        ''' <summary>
        ''' Five names for right 13; a group granted 13 passes a check under any of them.
        ''' </summary>
        Public Const FisEkle As Integer = 13, YETKICARIFISEKLE As Integer = 13, Cari_Fis_Kaydet As Integer = 13, CariFisKayitEkleme As Integer = 13, Yeni_Cari_Fis As Integer = 13
        Public Const FisDegistir As Integer = 14, YETKICARIFISDUZELT As Integer = 14
        Public Const FisSil As Integer = 15
        Public Const FisYazdir As Integer = 16
        ''' <summary>Adding an account card; 1-4 are also used by number: add/edit account, add/edit prospect.</summary>
        Public Const Cari As Integer = 1

        ''' <summary>
        ''' The constructor is Friend, so outside the library a checker comes only from the Controls
        ''' properties, which bind it to the Cari module.
        ''' </summary>
        Friend Sub New(sahip As Controls)
            MyBase.New(sahip, Moduller.Cari)
        End Sub
    End Class

    Public Class Fatura
        Inherits YetkiGrubu
        Public Const Fatura_Kaydet As Integer = 1

        Friend Sub New(sahip As Controls)
            MyBase.New(sahip, Moduller.Fatura)
        End Sub
    End Class

    Public Class Irsaliye
        Inherits YetkiGrubu
        ''' <summary>
        ''' Numbers count per module, so Irsaliye.Bakabilir and Cari.Ekle are both 1 but match
        ''' different TYETKI rows through YETKIMODUL.
        ''' </summary>
        Public Const Bakabilir As Integer = 1, Irsaliye_Kaydet As Integer = 2, Irsaliye_Duzenle As Integer = 3

        Friend Sub New(sahip As Controls)
            MyBase.New(sahip, Moduller.Irsaliye)
        End Sub
    End Class

    Public Class Siparis
        Inherits YetkiGrubu
        Public Const Bakabilir As Integer = 1, Ekleyebilir As Integer = 2, Duzeltebilir As Integer = 3, FiyatGorebilir As Integer = 4, BildirimKapama As Integer = 5

        Friend Sub New(sahip As Controls)
            MyBase.New(sahip, Moduller.Siparis)
        End Sub
    End Class

    Public Class Teklif
        Inherits YetkiGrubu
        ''' <summary>
        ''' Duzeltebilir and Teklif_Duzenle are the same right, 3.
        ''' </summary>
        Public Const Bakabilir As Integer = 1, Teklif_Yeni_Olustur As Integer = 2, Duzeltebilir As Integer = 3, Teklif_Duzenle As Integer = 3, FiyatGorebilir As Integer = 4, ExcelAktar As Integer = 5

        Friend Sub New(sahip As Controls)
            MyBase.New(sahip, Moduller.Teklif)
        End Sub
    End Class

    Public Class ObredexTeklif
        Inherits YetkiGrubu
        ''' <summary>
        ''' Only 2, 3 and 5 are named here, but Item still accepts any number.
        ''' </summary>
        Public Const Yeni_Teklif_Girisi As Integer = 2, Teklif_Duzenle As Integer = 3, ExcelAktar As Integer = 5

        Friend Sub New(sahip As Controls)
            MyBase.New(sahip, Moduller.ObredexTeklif)
        End Sub
    End Class

    Public Class Servis
        Inherits YetkiGrubu
        ''' <summary>
        ''' Servis names rights 1, 2, 5, 6 and 7.
        ''' </summary>
        Public Const Liste As Integer = 1, YeniKayit As Integer = 2, ExcelAktar As Integer = 5, DeğişiklikleriGörüntüleyebilsin As Integer = 6, TeklifEkle As Integer = 7

        Friend Sub New(sahip As Controls)
            MyBase.New(sahip, Moduller.Servis)
        End Sub
    End Class

    Public Class Crm
        Inherits YetkiGrubu
        ''' <summary>
        ''' Crm names a single right, checked against the Crm module.
        ''' </summary>
        Public Const AktiviteEkle As Integer = 1

        Friend Sub New(sahip As Controls)
            MyBase.New(sahip, Moduller.Crm)
        End Sub
    End Class

End Namespace
