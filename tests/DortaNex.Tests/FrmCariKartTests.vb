Imports DevExpress.XtraEditors
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

''' <summary>The account and prospect card (FrmCariKart), opened as the main window and the account list open it.</summary>
<Collection("Sunucu")>
Public Class FrmCariKartTests
    Private ReadOnly Sunucu As Sunucu
    Private Shared ReadOnly Ileti As New Obredex.Editors.Messages("")

    Public Sub New(sunucu As Sunucu)
        Me.Sunucu = sunucu
    End Sub

    ''' <summary>A new card as the main window opens it.</summary>
    Private Shared Function YeniKart(Optional modul As Moduller = Moduller.Cari, Optional tip As FrmCariKart.PotType = FrmCariKart.PotType.Musteri) As FrmCariKart
        Dim Kart As New FrmCariKart(modul, tip)
        Kart.Yeni_carkart()
        Kart.Show()
        Application.DoEvents()
        Return Kart
    End Function

    ''' <summary>An existing card as the account list opens it.</summary>
    Private Shared Function EskiKart(kod As String, Optional modul As Moduller = Moduller.Cari, Optional tip As FrmCariKart.PotType = FrmCariKart.PotType.Musteri) As FrmCariKart
        Dim Kart As New FrmCariKart(modul, tip)
        Kart.Eski_carkart(kod)
        Kart.Show()
        Application.DoEvents()
        Return Kart
    End Function

    ''' <summary>Types a code and a title into a new card and saves it (yes to the save question).</summary>
    Private Shared Function KartKaydet(kod As String, unvan As String, Optional modul As Moduller = Moduller.Cari, Optional tip As FrmCariKart.PotType = FrmCariKart.PotType.Musteri) As FrmCariKart
        Dim Kart = YeniKart(modul, tip)
        Kart.txtsatkod.Text = kod
        Kart.txtsatunvan.Text = unvan
        Using New Diyalog(DialogResult.Yes, DialogResult.OK)
            Kart.btnKaydet.PerformClick()
        End Using
        Return Kart
    End Function

    Private Shared Sub Kapat(kart As Form)
        Using New Diyalog(DialogResult.Yes)
            kart.Close()
        End Using
    End Sub

    Private Function Say(tablo As String, kosul As String, ParamArray degerler() As Object) As Integer
        Return CInt(Sunucu.Deger("SELECT COUNT(*) FROM " & tablo & " WHERE " & kosul, degerler))
    End Function

    Private Sub HareketEkle(kod As String, refNo As Integer, tarih As Date, gcFlag As Integer, tutar As Decimal)
        Sunucu.Deger("INSERT INTO CARHAR (CARHARCARKOD, CARHARREFNO, CARHARSIRANO, CARHARTAR, CARHARVADETAR, CARHARGCFLAG, CARHARTUTAR, CARHARACIKLAMA) VALUES (@p0, @p1, 1, @p2, @p2, @p3, @p4, 'Test')",
                     kod, refNo, tarih, gcFlag, tutar)
    End Sub

    <Fact>
    Public Sub YeniKart_Kaydet_KartAdresKimlikAyarVeKayitSatirlariniYazar()
        Dim Kart = YeniKart()
        Kart.txtsatkod.Text = "CK-YENI1"
        Kart.txtsatunvan.Text = "Yeni Firma"
        Kart.txtsattcno.Text = "12345678901"
        Kart.GridViewAdresler.SetRowCellValue(1, "Adres 1", "Fatura Sokak 2")
        Using D As New Diyalog(DialogResult.Yes, DialogResult.OK)
            Kart.btnKaydet.PerformClick()
            Assert.Equal({Ileti.AskSave, Ileti.Saved}, D.Metinler)
        End Using
        Assert.Equal("Yeni Firma", Sunucu.Deger("SELECT CARUNVAN FROM CARKART WHERE CARKOD=@p0", "CK-YENI1"))
        Assert.Equal(3, Say("ADRESLER", "ADRKOD1=@p0 AND ADRMODUL=2", "CK-YENI1"))
        Assert.Equal("Fatura Sokak 2", Sunucu.Deger("SELECT ADRADRES1 FROM ADRESLER WHERE ADRKOD1=@p0 AND ADRITEMNO=2", "CK-YENI1"))
        Assert.Equal("12345678901", Sunucu.Deger("SELECT KIMMERNISNO FROM KIMLIKLER WHERE KIMKOD=@p0", "CK-YENI1"))
        Assert.Equal(3, Say("MUHKONTROL", "MUHKONTKOD=@p0 AND MUHKONTISLEM=7", "CK-YENI1"))
        Assert.Equal(1, Say("TCARGENEL", "GENCARKOD=@p0", "CK-YENI1"))
        Assert.Equal(1, Say("SIRKETLOG", "SIRLOGKYTKODU=@p0 AND SIRLOGMODUL=2", "CK-YENI1"))
        ' A plain save reopens the stored card.
        Assert.Equal("Eski Cari Kartı", Kart.txtdurum.Text)
        Assert.Equal("Fatura Sokak 2", Kart.GridViewAdresler.GetRowCellValue(1, "Adres 1"))
        Kapat(Kart)
    End Sub
End Class
