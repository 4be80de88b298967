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

    Private Function Say(tablo As String, kosul As String, ParamArray degerler() As Object) As Integer
        Return CInt(Sunucu.Deger("SELECT COUNT(*) FROM " & tablo & " WHERE " & kosul, degerler))
    End Function

    ''' <summary>A voucher of type 1 with one movement of this account; returns its reference number.</summary>
    Private Function HareketEkle(kod As String, tarih As Date, gcFlag As Integer, tutar As Decimal) As Integer
        Sunucu.Deger("INSERT INTO CARFIS (CARFISTIPI, CARFISCARKOD, CARFISTAR) VALUES (1, @p0, @p1)", kod, tarih)
        Dim RefNo = CInt(Sunucu.Deger("SELECT MAX(CARFISREFNO) FROM CARFIS"))
        Sunucu.Deger("INSERT INTO CARHAR (CARHARCARKOD, CARHARREFNO, CARHARSIRANO, CARHARTAR, CARHARVADETAR, CARHARGCFLAG, CARHARTUTAR, CARHARACIKLAMA) VALUES (@p0, @p1, 1, @p2, @p2, @p3, @p4, 'Test')",
                     kod, RefNo, tarih, gcFlag, tutar)
        Return RefNo
    End Function

    ''' <summary>The user's double-click on a control.</summary>
    Private Shared Sub CiftTikla(c As Control)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Closes the modeless windows of this type that a job opened and returns them.</summary>
    Private Shared Function AcikKapat(Of T As Form)() As List(Of T)
        Dim Acik = Application.OpenForms.OfType(Of T).ToList
        For Each f In Acik
            f.Close()
        Next
        Return Acik
    End Function

    ''' <summary>A dialog answer that closes the dialog; the window titles are in the Diyalog's texts.</summary>
    Private Shared ReadOnly Kapatan As Action(Of Form) = Sub(f As Form) f.DialogResult = DialogResult.Cancel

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
        Kart.Close()
    End Sub

    <Fact>
    Public Sub Adresler_BaslikNumarasiylaYazilipOkunur()
        ' A heading numbered after a gap: its address is stored under its own number and comes back under it.
        Sunucu.Deger("INSERT INTO BASLIKTAN (BASMODUL, BASKONU, BASITEMNO, BASKOD) VALUES (2, 41, 7, 'Depo')")
        Try
            Dim Kart = YeniKart()
            Kart.txtsatkod.Text = "CK-ADR1"
            Kart.txtsatunvan.Text = "Adresli"
            Kart.GridViewAdresler.SetRowCellValue(3, "Adres 1", "Depo Yolu 7")
            Using New Diyalog(DialogResult.Yes, DialogResult.OK)
                Kart.btnKaydet.PerformClick()
            End Using
            Assert.Equal("Depo Yolu 7", Sunucu.Deger("SELECT ADRADRES1 FROM ADRESLER WHERE ADRKOD1=@p0 AND ADRITEMNO=7", "CK-ADR1"))
            Assert.Equal("Depo", Kart.GridViewAdresler.GetRowCellValue(3, "BASLIK"))
            Assert.Equal("Depo Yolu 7", Kart.GridViewAdresler.GetRowCellValue(3, "Adres 1"))
            Kart.Close()
        Finally
            Sunucu.Deger("DELETE FROM BASLIKTAN WHERE BASMODUL=2 AND BASKONU=41 AND BASITEMNO=7")
        End Try
    End Sub

    <Fact>
    Public Sub KodButonu_SonrakiBosKoduDesendenGetirir()
        KartKaydet("CKN0007", "Desen 7").Close()
        Dim Kart = YeniKart()
        Kart.txtsatkod.Text = "CKN*"
        Kart.txtsatkod.PerformClick(Kart.txtsatkod.Properties.Buttons(1))
        Assert.Equal("CKN0008", Kart.txtsatkod.Text)
        Kart.Dispose()
    End Sub

    <Fact>
    Public Sub KodButonu_DesenYoksaVeEskiKarttaUyarir()
        Dim Kart = YeniKart()
        Kart.txtsatkod.Text = "YOKBOYLE*"
        Using D As New Diyalog(DialogResult.OK)
            Kart.txtsatkod.PerformClick(Kart.txtsatkod.Properties.Buttons(1))
            Assert.StartsWith("Bu aralıkta son kullanılan kod bulunamadı", D.Metinler.Single)
        End Using
        KartKaydet("CKN-ESKI1", "Eski").Close()
        Kart.Eski_carkart("CKN-ESKI1")
        Using D As New Diyalog(DialogResult.OK)
            Kart.txtsatkod.PerformClick(Kart.txtsatkod.Properties.Buttons(1))
            Assert.Equal("Yeni kod almak için önce Yeni Kart işlemini başlatınız.", D.Metinler.Single)
        End Using
        Kart.Close()
    End Sub

    <Fact>
    Public Sub ZorunluAlan_MesajVerirIlkEksigeOdaklanirKaydetmez()
        Sunucu.Deger("INSERT INTO PARAMETRE (PARMODUL, PARADI, PARDEGER) VALUES (2, 'GYetkiliZorunlu', '1')")
        Try
            Dim Kart = YeniKart()
            Kart.txtsatkod.Text = "CK-ZOR1"
            Kart.txtsatunvan.Text = "Zorunlu"
            Using D As New Diyalog(DialogResult.OK)
                Kart.btnKaydet.PerformClick()
                Assert.Equal({"Yetkili Alanı Boş Olamaz ..."}, D.Metinler)
            End Using
            Assert.True(Kart.txtsatyetkili.ContainsFocus)
            Assert.Equal(0, Say("CARKART", "CARKOD=@p0", "CK-ZOR1"))
            Kart.Dispose()
        Finally
            Sunucu.Deger("DELETE FROM PARAMETRE WHERE PARMODUL=2 AND PARADI='GYetkiliZorunlu'")
        End Try
    End Sub

    <Fact>
    Public Sub KoddanCikinca_KullanilanKoduUyarir()
        KartKaydet("CK-CIFT1", "İlk Sahibi").Close()
        Dim Kart = YeniKart()
        Kart.txtsatkod.Focus()
        Kart.txtsatkod.Text = "CK-CIFT1"
        Using D As New Diyalog(DialogResult.OK)
            Kart.txtsatunvan.Focus()
            Application.DoEvents()
            Assert.StartsWith("Bu kod zaten kullanılıyor: CK-CIFT1", D.Metinler.Single)
            Assert.Contains("İlk Sahibi", D.Metinler.Single)
        End Using
        Kart.Dispose()
    End Sub

    <Fact>
    Public Sub KaydetVeYeni_KaydederBosKartAcar()
        Dim Kart = YeniKart()
        Kart.txtsatkod.Text = "CK-KY1"
        Kart.txtsatunvan.Text = "Kaydet Yeni"
        Using New Diyalog(DialogResult.Yes, DialogResult.OK)
            Kart.btnKaydetYeni.PerformClick()
        End Using
        Assert.Equal(1, Say("CARKART", "CARKOD=@p0", "CK-KY1"))
        Assert.Equal("Yeni Cari Kartı", Kart.txtdurum.Text)
        Assert.Equal("", Kart.txtsatkod.Text)
        Assert.Equal("", Kart.txtsatunvan.Text)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub ListeButonu_SecilenKartiAcar()
        KartKaydet("CK-LST1", "Listeden Açılan").Close()
        Dim Kart = YeniKart()
        Using New Diyalog(CType(Sub(f As Form)
                                     Dim Liste = CType(f, FrmListCarKart)
                                     Liste.txtAra.Text = "CK-LST1"
                                     Liste.GridViewCariListesi.FocusedRowHandle = 0
                                     CiftTikla(Liste.GridControl1)
                                 End Sub, Action(Of Form)))
            Kart.btnList.PerformClick()
        End Using
        Assert.Equal("Eski Cari Kartı", Kart.txtdurum.Text)
        Assert.Equal("CK-LST1", Kart.txtsatkod.Text)
        Assert.Equal("Listeden Açılan", Kart.txtsatunvan.Text)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub Gezinme_IlkOncekiSonrakiSon()
        For Each Kod In {"CKG1", "CKG2", "CKG3"}
            KartKaydet(Kod, "Gezinme " & Kod).Close()
        Next
        Dim Kart = EskiKart("CKG2")
        Kart.btnSonraki.PerformClick()
        Assert.Equal("CKG3", Kart.txtsatkod.Text)
        Kart.btnOnceki.PerformClick()
        Kart.btnOnceki.PerformClick()
        Assert.Equal("CKG1", Kart.txtsatkod.Text)
        Kart.btnIlk.PerformClick()
        Assert.Equal(CStr(Sunucu.Deger("SELECT MIN(CARKOD) FROM CARKART")), Kart.txtsatkod.Text)
        Kart.btnSon.PerformClick()
        Assert.Equal(CStr(Sunucu.Deger("SELECT MAX(CARKOD) FROM CARKART")), Kart.txtsatkod.Text)
        Using D As New Diyalog(DialogResult.OK)
            Kart.btnSonraki.PerformClick()
            Assert.Equal("Cari Kartı Bulunamadı ...", D.Metinler.Single)
        End Using
        Kart.Close()
    End Sub

    <Fact>
    Public Sub Degistir_UnvanDegisinceSorar_VazgecKaydetmez_OnayKaydeder()
        KartKaydet("CK-UNV1", "Eski Ünvan").Close()
        Dim Kart = EskiKart("CK-UNV1")
        Kart.txtsatunvan.Text = "Yeni Ünvan"
        Using D As New Diyalog(Kapatan)
            Kart.btnKaydet.PerformClick()
            Assert.Single(D.Metinler)
        End Using
        Assert.Equal("Eski Ünvan", Sunucu.Deger("SELECT CARUNVAN FROM CARKART WHERE CARKOD=@p0", "CK-UNV1"))
        Using New Diyalog(DialogResult.OK, DialogResult.OK)
            Kart.btnKaydet.PerformClick()
        End Using
        Assert.Equal("Yeni Ünvan", Sunucu.Deger("SELECT CARUNVAN FROM CARKART WHERE CARKOD=@p0", "CK-UNV1"))
        Kart.txtsatyetkili.Text = "Ali"
        Using D As New Diyalog(DialogResult.Yes, DialogResult.OK)
            Kart.btnKaydet.PerformClick()
            Assert.Equal({Ileti.AskSave, Ileti.Saved}, D.Metinler)
        End Using
        Assert.Equal("Ali", Sunucu.Deger("SELECT CARYETKILI FROM CARKART WHERE CARKOD=@p0", "CK-UNV1"))
        Kart.Close()
    End Sub

    <Fact>
    Public Sub Sil_IkiSoruylaSiler()
        KartKaydet("CK-SIL1", "Silinecek").Close()
        Dim Kart = EskiKart("CK-SIL1")
        Using D As New Diyalog(DialogResult.Yes, DialogResult.No, DialogResult.OK)
            Kart.btnSil.PerformClick()
            Assert.Equal({Ileti.AskDelete, "İşlemi Kesmek İster Misiniz ...", Ileti.Deleted}, D.Metinler)
        End Using
        Assert.Equal(0, Say("CARKART", "CARKOD=@p0", "CK-SIL1"))
        Assert.Equal(0, Say("ADRESLER", "ADRKOD1=@p0", "CK-SIL1"))
        Assert.Equal("Yeni Cari Kartı", Kart.txtdurum.Text)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub Sil_KesmekIsterseSilmez_HareketliKartiSilmezSoyler()
        KartKaydet("CK-SIL2", "Hareketli").Close()
        HareketEkle("CK-SIL2", #2026-01-05#, 1, 100D)
        Dim Kart = EskiKart("CK-SIL2")
        Using New Diyalog(DialogResult.Yes, DialogResult.Yes)
            Kart.btnSil.PerformClick()
        End Using
        Assert.Equal(1, Say("CARKART", "CARKOD=@p0", "CK-SIL2"))
        Using D As New Diyalog(DialogResult.Yes, DialogResult.No, DialogResult.OK)
            Kart.btnSil.PerformClick()
            Assert.Equal("Hareket Görmüş Cari Kartı Silinemez (CK-SIL2) ...", D.Metinler.Last)
        End Using
        Assert.Equal(1, Say("CARKART", "CARKOD=@p0", "CK-SIL2"))
        Assert.Equal("Eski Cari Kartı", Kart.txtdurum.Text)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub HesapDokumu_YuruyenBakiyeVeToplam_CiftTikFisiAcar_EkstreButonu()
        KartKaydet("CK-EKS1", "Ekstre").Close()
        HareketEkle("CK-EKS1", #2026-01-05#, 1, 100D)
        HareketEkle("CK-EKS1", #2026-01-06#, 2, 30D)
        HareketEkle("CK-EKS1", #2026-01-07#, 1, 50D)
        Dim Kart = EskiKart("CK-EKS1")
        Kart.XtraTabControl1.SelectedTabPage = Kart.tabDetay
        Application.DoEvents()
        Dim V = Kart.GridViewHesapDokumu
        Assert.Equal(4, V.DataRowCount)
        Assert.Equal({100D, 70D, 120D, 120D}, Enumerable.Range(0, 4).Select(Function(i) CDec(V.GetRowCellValue(i, "BAKIYE"))).ToArray)
        Assert.Equal("TOPLAM", V.GetRowCellValue(3, "SATIRTIPI"))
        Assert.Equal(150D, CDec(V.GetRowCellValue(3, "BORC")))
        Assert.Equal(30D, CDec(V.GetRowCellValue(3, "ALACAK")))
        V.FocusedRowHandle = 1
        Using D As New Diyalog(Kapatan)
            CiftTikla(Kart.GridControl5)
            Assert.Single(D.Metinler)
        End Using
        Kart.btnCariEkstre.PerformClick()
        Dim Ekstre = AcikKapat(Of FrmRprCarEkstre)().Single
        Assert.Equal("CK-EKS1", Ekstre.txtCarKod.Text)
        Assert.Equal("CK-EKS1", Ekstre.txtCarKod2.Text)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub YeniCariFis_TipSecilirFisBuCariyleAcilir()
        KartKaydet("CK-FIS1", "Fişli").Close()
        Dim Kart = EskiKart("CK-FIS1")
        Using New Diyalog(CType(Sub(f As Form)
                                     Dim Tip = CType(f, FrmCarFisTipList)
                                     Tip.GridView1.FocusedRowHandle = 0
                                     CiftTikla(Tip.GridControl1)
                                 End Sub, Action(Of Form)))
            Kart.btnYeniCariFis.PerformClick()
        End Using
        Dim Fis = AcikKapat(Of FrmCarFis)().Single
        Assert.Equal("CK-FIS1", Fis.txtcarfiscarkod.Text)
        Kart.Close()
    End Sub
End Class
