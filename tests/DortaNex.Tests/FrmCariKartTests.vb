Imports DevExpress.XtraEditors
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

''' <summary>The account and prospect card (FrmCariKart), opened as the main window and the account list open it.</summary>
<Collection("Sunucu")>
Public Class FrmCariKartTests
    Private ReadOnly Sunucu As Sunucu
    ''' <summary>
    ''' Holds the expected texts of the standard questions and notices (save, saved, delete, close).
    ''' Assertions compare the texts of the answered dialogs against these members.
    ''' </summary>
    Private Shared ReadOnly Ileti As New Obredex.Editors.Messages("")

    ''' <summary>
    ''' xUnit injects the one collection fixture here. Tests in the same collection run one after
    ''' another, so the shared tables are never written by two tests at once.
    ''' </summary>
    Public Sub New(sunucu As Sunucu)
        Me.Sunucu = sunucu
    End Sub

    ''' <summary>A new card as the main window opens it.</summary>
    Private Shared Function YeniKart(Optional modul As Moduller = Moduller.Cari, Optional tip As FrmCariKart.PotType = FrmCariKart.PotType.Musteri) As FrmCariKart
        ' Yeni_carkart runs before Show, so the form is already in its empty new-card state when
        ' it appears. DoEvents then drains the messages that Show posts, so load handlers have run
        ' before a test touches a control.
        Dim Kart As New FrmCariKart(modul, tip)
        Kart.Yeni_carkart()
        Kart.Show()
        Application.DoEvents()
        Return Kart
    End Function

    ''' <summary>An existing card as the account list opens it.</summary>
    Private Shared Function EskiKart(kod As String, Optional modul As Moduller = Moduller.Cari, Optional tip As FrmCariKart.PotType = FrmCariKart.PotType.Musteri) As FrmCariKart
        Dim Kart As New FrmCariKart(modul, tip)
        ' The card is loaded by its code before showing. Tests that later read tabs or grids rely
        ' on this loaded state.
        Kart.Eski_carkart(kod)
        Kart.Show()
        Application.DoEvents()
        Return Kart
    End Function

    ''' <summary>Types a code and a title into a new card and saves it (yes to the save question).</summary>
    Private Shared Function KartKaydet(kod As String, unvan As String, Optional modul As Moduller = Moduller.Cari, Optional tip As FrmCariKart.PotType = FrmCariKart.PotType.Musteri) As FrmCariKart
        Dim Kart = YeniKart(modul, tip)
        ' Only the code and title are set. Every other field keeps the new-card default, so saving
        ' depends only on these two being enough.
        Kart.txtsatkod.Text = kod
        Kart.txtsatunvan.Text = unvan
        ' The two answers are used in the order the dialogs appear: Yes to the save question, then
        ' OK on the "saved" notice. The first test checks exactly this sequence.
        Using New Diyalog(DialogResult.Yes, DialogResult.OK)
            Kart.btnKaydet.PerformClick()
        End Using
        Return Kart
    End Function

    Private Function Say(tablo As String, kosul As String, ParamArray degerler() As Object) As Integer
        ' Table and condition are joined into the text; only the values travel as parameters. For
        ' example, Say("CARKART", "CARKOD=@p0", "X") runs "SELECT COUNT(*) FROM CARKART WHERE
        ' CARKOD=@p0" with @p0 = "X".
        Return CInt(Sunucu.Deger("SELECT COUNT(*) FROM " & tablo & " WHERE " & kosul, degerler))
    End Function

    ''' <summary>A voucher of type 1 with one movement of this account; returns its reference number.</summary>
    Private Function HareketEkle(kod As String, tarih As Date, gcFlag As Integer, tutar As Decimal) As Integer
        ' The voucher header must exist first, because the movement row below points to its
        ' reference number.
        Sunucu.Deger("INSERT INTO CARFIS (CARFISTIPI, CARFISCARKOD, CARFISTAR) VALUES (1, @p0, @p1)", kod, tarih)
        ' Takes the highest reference number as the one just inserted. This holds because tests in
        ' the collection do not insert vouchers at the same time.
        Dim RefNo = CInt(Sunucu.Deger("SELECT MAX(CARFISREFNO) FROM CARFIS"))
        ' @p2 fills both the date and the due date. In the statement test, flag 1 ends up in BORC
        ' and flag 2 in ALACAK.
        Sunucu.Deger("INSERT INTO CARHAR (CARHARCARKOD, CARHARREFNO, CARHARSIRANO, CARHARTAR, CARHARVADETAR, CARHARGCFLAG, CARHARTUTAR, CARHARACIKLAMA) VALUES (@p0, @p1, 1, @p2, @p2, @p3, @p4, 'Test')",
                     kod, RefNo, tarih, gcFlag, tutar)
        Return RefNo
    End Function

    ''' <summary>The user's double-click on a control.</summary>
    Private Shared Sub CiftTikla(c As Control)
        ' OnDoubleClick is protected on Control, so it is reached through reflection. This raises
        ' the control's DoubleClick handlers without any mouse input, which is how the pickers and
        ' lists confirm a row.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Closes the modeless windows of this type that a job opened and returns them.</summary>
    Private Shared Function AcikKapat(Of T As Form)() As List(Of T)
        ' The list is copied before any window closes. Closing a form removes it from
        ' Application.OpenForms, and that would change the collection while the loop walks it. The
        ' Yes answer covers a close question if a window asks one.
        Dim Acik = Application.OpenForms.OfType(Of T).ToList
        Using New Diyalog(DialogResult.Yes)
            For Each f In Acik
                f.Close()
            Next
        End Using
        Return Acik
    End Function

    ''' <summary>Answers a picker by double-clicking the row whose field holds the value.</summary>
    Private Shared Function Secen(alan As String, deger As String) As Action(Of Form)
        Return Sub(f As Form)
                   ' Only a grid directly in the form's own Controls is found. A picker without
                   ' one is cancelled, so the calling code sees a cancelled dialog rather than a
                   ' hang.
                   Dim Izgara = f.Controls.OfType(Of DevExpress.XtraGrid.GridControl).FirstOrDefault
                   If Izgara Is Nothing Then f.DialogResult = DialogResult.Cancel : Return
                   Dim V = CType(Izgara.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                   ' Cell values are trimmed, because padded text columns would otherwise never
                   ' equal the wanted value. If no row matches, FirstOrDefault returns 0, and the
                   ' first row is focused instead.
                   V.FocusedRowHandle = Enumerable.Range(0, V.DataRowCount).FirstOrDefault(Function(i) CStr(V.GetRowCellValue(i, alan)).Trim = deger)
                   CiftTikla(Izgara)
               End Sub
    End Function

    ''' <summary>A dialog answer that closes the dialog; the window titles are in the Diyalog's texts.</summary>
    Private Shared ReadOnly Kapatan As Action(Of Form) = Sub(f As Form) f.DialogResult = DialogResult.Cancel

    <Fact>
    Public Sub YeniKart_Kaydet_KartAdresKimlikAyarVeKayitSatirlariniYazar()
        ' This test saves a new card once and then checks every table the save writes to: card,
        ' addresses, identity, settings, general and log rows.
        Dim Kart = YeniKart()
        Yaz(Kart.txtsatkod, "CK-YENI1")
        Kart.txtsatunvan.Text = "Yeni Firma"
        Kart.txtsattcno.Text = "12345678901"
        Kart.GridViewAdresler.SetRowCellValue(1, "Adres 1", "Fatura Sokak 2")
        ' Delivery choice 2 is stored as MUHKONTITEMNO 3 of process 7, as the number 2 joined with
        ' its text "Adrese Teslim".
        Kart.txtteslimat.EditValue = 2
        ' The comma is the decimal separator the form parses. The value 12345678.91 has ten
        ' significant digits.
        Kart.txtsatkredilimit.Text = "12345678,91"
        Using D As New Diyalog(DialogResult.Yes, DialogResult.OK)
            Kart.btnKaydet.PerformClick()
            Assert.Equal({Ileti.AskSave, Ileti.Saved}, D.Metinler)
        End Using
        Assert.Equal("2|Adrese Teslim", Sunucu.Deger("SELECT CAST(MUHKONTINT AS varchar)+'|'+MUHKONTSTR FROM MUHKONTROL WHERE MUHKONTKOD=@p0 AND MUHKONTISLEM=7 AND MUHKONTITEMNO=3", "CK-YENI1"))
        Assert.Equal("Yeni Firma", Sunucu.Deger("SELECT CARUNVAN FROM CARKART WHERE CARKOD=@p0", "CK-YENI1"))
        ' Three address rows are written for the card, although only one was filled. ADRMODUL 2
        ' marks the account module; the prospect module uses 43.
        Assert.Equal(3, Say("ADRESLER", "ADRKOD1=@p0 AND ADRMODUL=2", "CK-YENI1"))
        Assert.Equal("Fatura Sokak 2", Sunucu.Deger("SELECT ADRADRES1 FROM ADRESLER WHERE ADRKOD1=@p0 AND ADRITEMNO=2", "CK-YENI1"))
        Assert.Equal("12345678901", Sunucu.Deger("SELECT KIMMERNISNO FROM KIMLIKLER WHERE KIMKOD=@p0", "CK-YENI1"))
        Assert.Equal(3, Say("MUHKONTROL", "MUHKONTKOD=@p0 AND MUHKONTISLEM=7", "CK-YENI1"))
        Assert.Equal(1, Say("TCARGENEL", "GENCARKOD=@p0", "CK-YENI1"))
        Assert.Equal(1, Say("SIRKETLOG", "SIRLOGKYTKODU=@p0 AND SIRLOGMODUL=2", "CK-YENI1"))
        ' A plain save reopens the stored card.
        Assert.Equal("Eski Cari Kartı", Kart.txtdurum.Text)
        Assert.Equal("Fatura Sokak 2", Kart.GridViewAdresler.GetRowCellValue(1, "Adres 1"))
        ' A limit past Single's seven digits is stored and shown whole.
        Assert.Equal(12345678.91D, CDec(Sunucu.Deger("SELECT CARKREDILIMIT FROM CARKART WHERE CARKOD=@p0", "CK-YENI1")))
        Assert.Equal("12345678,91", Kart.txtsatkredilimit.Text)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub KodButonu_SonrakiBosKoduDesendenGetirir()
        ' After CKN0007 is saved, the pattern "CKN*" on button 1 yields CKN0008: the last matching
        ' code, incremented with its width kept.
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
        ' No saved code starts with this prefix, so button 1 shows a notice instead of filling the
        ' field.
        Kart.txtsatkod.Text = "YOKBOYLE*"
        Using D As New Diyalog(DialogResult.OK)
            Kart.txtsatkod.PerformClick(Kart.txtsatkod.Properties.Buttons(1))
            Assert.StartsWith("Bu aralıkta son kullanılan kod bulunamadı", D.Metinler.Single)
        End Using
        KartKaydet("CKN-ESKI1", "Eski").Close()
        ' The same form is reused and switched to an existing card. Button 1 then refuses to hand
        ' out a new code until a new card is started.
        Kart.Eski_carkart("CKN-ESKI1")
        Using D As New Diyalog(DialogResult.OK)
            Kart.txtsatkod.PerformClick(Kart.txtsatkod.Properties.Buttons(1))
            Assert.Equal("Yeni kod almak için önce Yeni Kart işlemini başlatınız.", D.Metinler.Single)
        End Using
        Kart.Close()
    End Sub

    <Fact>
    Public Sub ZorunluAlan_MesajVerirIlkEksigeOdaklanirKaydetmez()
        ' Value "1" for this module-2 parameter makes the contact field required. The Finally
        ' block deletes the row so later tests in the shared database are not blocked by it.
        Sunucu.Deger("INSERT INTO PARAMETRE (PARMODUL, PARADI, PARDEGER) VALUES (2, 'GYetkiliZorunlu', '1')")
        Try
            Dim Kart = YeniKart()
            Kart.txtsatkod.Text = "CK-ZOR1"
            Kart.txtsatunvan.Text = "Zorunlu"
            Using D As New Diyalog(DialogResult.OK)
                Kart.btnKaydet.PerformClick()
                Assert.Equal({"Yetkili Alanı Boş Olamaz ..."}, D.Metinler)
            End Using
            ' DoEvents lets the focus change, posted by the failed save, take effect before
            ' ActiveControl is read.
            Application.DoEvents()
            ' The form's active control, not the keyboard focus: under Xvfb without a window manager the form may not be active.
            Assert.True(Kart.txtsatyetkili.Contains(Kart.ActiveControl))
            ' The failed check stops the save before any card row is written.
            Assert.Equal(0, Say("CARKART", "CARKOD=@p0", "CK-ZOR1"))
            Kart.Dispose()
        Finally
            Sunucu.Deger("DELETE FROM PARAMETRE WHERE PARMODUL=2 AND PARADI='GYetkiliZorunlu'")
        End Try
    End Sub

    <Fact>
    Public Sub KoddanCikinca_KullanilanKoduUyarir()
        ' The returned card is still open and already in existing-card state with code CK-CIFT1.
        Dim Kart = KartKaydet("CK-CIFT1", "İlk Sahibi")
        ' Yeni on the saved card, with the focus in its code, does not warn about the card's own code.
        Kart.txtsatkod.Focus()
        Using D As New Diyalog(DialogResult.OK)
            Kart.btnYeni.PerformClick()
            Application.DoEvents()
            Assert.Empty(D.Metinler)
        End Using
        ' Typing an already used code on the new card, then moving the focus away, runs the code
        ' check on leave. The notice names the code and its current owner's title.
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
            ' Save-and-new uses the same two answers as a plain save. Afterwards it empties the
            ' form instead of reopening the stored card.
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
        ' Pressing the list button opens the account list modally. The handler focuses the wanted
        ' row and double-clicks the grid, which makes the list hand the code back to the card.
        ' First throws if the saved card is missing from the list.
        Using New Diyalog(CType(Sub(f As Form)
                                     Dim Liste = CType(f, FrmListCarKart)
                                     Dim V = Liste.GridViewCariListesi
                                     V.FocusedRowHandle = Enumerable.Range(0, V.DataRowCount).First(Function(i) CStr(V.GetRowCellValue(i, "CARKOD")) = "CK-LST1")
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
        ' Three adjacent codes make next and previous steps predictable: no other test's code
        ' sorts between CKG1 and CKG3.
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
        ' First and last are compared with MIN and MAX of the whole table, since other tests'
        ' cards share it.
        Assert.Equal(CStr(Sunucu.Deger("SELECT MIN(CARKOD) FROM CARKART")), Kart.txtsatkod.Text)
        Kart.btnSon.PerformClick()
        Assert.Equal(CStr(Sunucu.Deger("SELECT MAX(CARKOD) FROM CARKART")), Kart.txtsatkod.Text)
        Using D As New Diyalog(DialogResult.OK)
            ' Moving past the last card shows a not-found notice instead of wrapping around.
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
        ' A changed title raises its own single question. Closing it unanswered leaves the stored
        ' title unchanged.
        Using D As New Diyalog(Kapatan)
            Kart.btnKaydet.PerformClick()
            Assert.Single(D.Metinler)
        End Using
        Assert.Equal("Eski Ünvan", Sunucu.Deger("SELECT CARUNVAN FROM CARKART WHERE CARKOD=@p0", "CK-UNV1"))
        ' Confirming the title question takes OK rather than Yes, followed by OK on the notice.
        Using New Diyalog(DialogResult.OK, DialogResult.OK)
            Kart.btnKaydet.PerformClick()
        End Using
        Assert.Equal("Yeni Ünvan", Sunucu.Deger("SELECT CARUNVAN FROM CARKART WHERE CARKOD=@p0", "CK-UNV1"))
        ' A change that leaves the title alone goes through the ordinary save question again.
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
        ' Yes confirms the delete. No answers "abort the operation?" so the delete proceeds, and
        ' OK closes the done notice. The card's address rows go with it, and the form falls back
        ' to a new card.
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
        ' A second Yes means abort, so the card is kept.
        Using New Diyalog(DialogResult.Yes, DialogResult.Yes)
            Kart.btnSil.PerformClick()
        End Using
        Assert.Equal(1, Say("CARKART", "CARKOD=@p0", "CK-SIL2"))
        ' With a movement on the account, the same confirmations end in a refusal notice as the
        ' last dialog. The form stays on the existing card.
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
        ' Three movements: 100 debit, 30 credit, 50 debit.
        HareketEkle("CK-EKS1", #2026-01-05#, 1, 100D)
        HareketEkle("CK-EKS1", #2026-01-06#, 2, 30D)
        HareketEkle("CK-EKS1", #2026-01-07#, 1, 50D)
        Dim Kart = EskiKart("CK-EKS1")
        ' The statement grid is read only after its tab has been selected and messages have been
        ' drained.
        Kart.XtraTabControl1.SelectedTabPage = Kart.tabDetay
        Application.DoEvents()
        Dim V = Kart.GridViewHesapDokumu
        Assert.Equal(4, V.DataRowCount)
        ' The running balance adds debits and subtracts credits: 100, then 100 − 30 = 70, then 70
        ' + 50 = 120. The fourth row is the total and repeats the final 120.
        Assert.Equal({100D, 70D, 120D, 120D}, Enumerable.Range(0, 4).Select(Function(i) CDec(V.GetRowCellValue(i, "BAKIYE"))).ToArray)
        Assert.Equal("TOPLAM", V.GetRowCellValue(3, "SATIRTIPI"))
        Assert.Equal(150D, CDec(V.GetRowCellValue(3, "BORC")))
        Assert.Equal(30D, CDec(V.GetRowCellValue(3, "ALACAK")))
        ' Row 1 is the credit movement. Double-clicking it opens its voucher in a dialog whose
        ' title starts with "Cari Fiş".
        V.FocusedRowHandle = 1
        Using D As New Diyalog(Kapatan)
            CiftTikla(Kart.GridControl5)
            Assert.StartsWith("Cari Fiş", D.Metinler.Single)
        End Using
        ' The statement report opens as a modeless window, with both the lower and upper
        ' account-code bounds set to this card.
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
        ' The new-voucher button first asks for a voucher type in a modal picker. Row 0 is chosen,
        ' and the voucher form then opens modelessly with the account filled in.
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
    <Fact>
    Public Sub OdemeSekli_NakitOdemeGununuGizler_KartAcilincaKorunur()
        ' The two payment methods are added only if they are absent, so repeated runs against the
        ' same database do not duplicate them.
        If Say("TTANODEME", "ODEMEACIKLAMA='Nakit'") = 0 Then Sunucu.Deger("INSERT INTO TTANODEME (ODEMEACIKLAMA) VALUES ('Nakit')")
        If Say("TTANODEME", "ODEMEACIKLAMA='Vadeli'") = 0 Then Sunucu.Deger("INSERT INTO TTANODEME (ODEMEACIKLAMA) VALUES ('Vadeli')")
        Dim Kart = YeniKart()
        ' A new card starts on "Vadeli".
        Assert.Equal("Vadeli", Kart.txtodemesekli.Text)
        Kart.XtraTabControl1.SelectedTabPage = Kart.tabGenelBilgiler
        ' The method combo is switched by index. Choosing "Nakit" hides the payment-day field, and
        ' switching back shows it again.
        Kart.txtodemesekli.SelectedIndex = Kart.txtodemesekli.Properties.Items.IndexOf("Nakit")
        Assert.False(Kart.txtodemegun.Visible)
        Kart.txtodemesekli.SelectedIndex = Kart.txtodemesekli.Properties.Items.IndexOf("Vadeli")
        Assert.True(Kart.txtodemegun.Visible)
        Kart.txtsatkod.Text = "CK-ODE1"
        Kart.txtsatunvan.Text = "Ödemeli"
        Using New Diyalog(DialogResult.Yes, DialogResult.OK)
            Kart.btnKaydet.PerformClick()
        End Using
        Kart.Close()
        ' Process 7, item 2 stores the payment method as text. Reopening the card must read it
        ' back into the combo.
        Assert.Equal("Vadeli", Sunucu.Deger("SELECT MUHKONTSTR FROM MUHKONTROL WHERE MUHKONTKOD=@p0 AND MUHKONTISLEM=7 AND MUHKONTITEMNO=2", "CK-ODE1"))
        Kart = EskiKart("CK-ODE1")
        Assert.Equal("Vadeli", Kart.txtodemesekli.Text)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub TeknikNotlar_ListeYeniDuzenleYenile()
        KartKaydet("CK-TN1", "Notlu").Close()
        ' The note is inserted straight into the table, so the grid can show it only by reading
        ' the database.
        Sunucu.Deger("INSERT INTO CARDETAY (CARDETKOD, CARDETSIRANO, CARDETBOLUM, CARDETNOT) VALUES (@p0, 1, 'Genel', 'İlk not')", "CK-TN1")
        Dim Kart = EskiKart("CK-TN1")
        Kart.XtraTabControl1.SelectedTabPage = Kart.tabTeknikNotlar
        Application.DoEvents()
        Assert.Equal(1, Kart.GridViewTeknikNot.DataRowCount)
        Assert.Equal("İlk not", Kart.GridViewTeknikNot.GetRowCellValue(0, "CARDETNOT"))
        ' The new-note window opens modelessly with this card's code and an empty note. The edit
        ' button opens the same window type, filled from the focused row.
        Kart.btnYeniTeknikNot.PerformClick()
        Dim Yeni = AcikKapat(Of FrmMusteriTeknikNot)().Single
        Assert.Equal("CK-TN1", Yeni.TextEdit1.Text)
        Assert.Equal("", Yeni.txtnot.Text)
        Kart.GridViewTeknikNot.FocusedRowHandle = 0
        Kart.btnTeknikNotDuzenle.PerformClick()
        Dim Duzenle = AcikKapat(Of FrmMusteriTeknikNot)().Single
        Assert.Equal("İlk not", Duzenle.txtnot.Text)
        ' Refresh re-reads the notes, so a row added behind the form's back appears in the grid.
        Sunucu.Deger("INSERT INTO CARDETAY (CARDETKOD, CARDETSIRANO, CARDETBOLUM, CARDETNOT) VALUES (@p0, 2, 'Genel', 'İkinci not')", "CK-TN1")
        Kart.btnTeknikNotYenile.PerformClick()
        Assert.Equal(2, Kart.GridViewTeknikNot.DataRowCount)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub Dokumanlar_EkleListeleSil_VeUyarilar()
        KartKaydet("CK-DOK1", "Belgeli").Close()
        Dim Kart = EskiKart("CK-DOK1")
        Kart.XtraTabControl1.SelectedTabPage = Kart.tabDokuman
        Application.DoEvents()
        ' The panel's buttons are plain Button controls inside its first child control, so
        ' "Kaydet" is found by its text.
        Dim Kaydet = Kart.WindowsUIButtonPanel1.Controls(0).Controls.OfType(Of Button).First(Function(b) b.Text = "Kaydet")
        Using D As New Diyalog(DialogResult.OK, DialogResult.OK)
            ' The first click has no file selected. The second has a file but no document type.
            ' Each click stops at its own notice.
            Kaydet.PerformClick()
            Kart.txtyol.Text = IO.Path.GetTempFileName
            Kaydet.PerformClick()
            Assert.Equal({"Lütfen Dosya Seçimi Yapınız ...", "Lütfen Döküman Tipi Seçiniz ..."}, D.Metinler)
        End Using
        Dim Buyuk = IO.Path.GetTempFileName
        ' Byte(6000000) declares an upper bound, so the array holds 6,000,001 bytes, which is past
        ' the allowed size.
        IO.File.WriteAllBytes(Buyuk, New Byte(6000000) {})
        Kart.txtyol.Text = Buyuk
        ' Type 1 stays set for the later successful save of the small file.
        Kart.txtdoktip.EditValue = 1
        Using D As New Diyalog(DialogResult.OK)
            Kaydet.PerformClick()
            Assert.StartsWith("İzin Verilen Dosya Boyutunu Aştınız", D.Metinler.Single)
        End Using
        Dim Dosya = IO.Path.Combine(IO.Path.GetTempPath, "sozlesme-ck.txt")
        IO.File.WriteAllText(Dosya, "sözleşme")
        Kart.txtyol.Text = Dosya
        Kart.txtdokacik.Text = "Sözleşme"
        Using D As New Diyalog(DialogResult.OK)
            Kaydet.PerformClick()
            Assert.Equal("Kayıt İşlemi Tamamlandı ...", D.Metinler.Single)
        End Using
        Assert.Equal(1, Say("DNMASTER..DOKUMAN", "DOKKOD1=@p0 AND DOKMODUL=2", "CK-DOK1"))
        Dim V = Kart.GridViewDokumanListesi
        Assert.Equal(1, V.DataRowCount)
        Assert.Equal("sozlesme-ck.txt", V.GetRowCellValue(0, "DOKADI"))
        ' The stored bytes are the file's UTF-8 content, returned unchanged in the grid's DOKDOSYA
        ' column.
        Assert.Equal("sözleşme", Text.Encoding.UTF8.GetString(CType(V.GetRowCellValue(0, "DOKDOSYA"), Byte())))
        V.FocusedRowHandle = 0
        ' An editor created from the grid's repository item raises that item's button handlers.
        ' Button 1 deletes the document on the focused row after a Yes, and the grid empties.
        Dim Hucre = CType(Kart.RepositoryItemButtonEdit1.CreateEditor, ButtonEdit)
        Using D As New Diyalog(DialogResult.Yes, DialogResult.OK)
            Hucre.PerformClick(Hucre.Properties.Buttons(1))
            Assert.Equal({"Dokümanı Silmek İstediğinizden Emin misiniz ...", "Doküman Başarıyla Silindi ..."}, D.Metinler)
        End Using
        Assert.Equal(0, Say("DNMASTER..DOKUMAN", "DOKKOD1=@p0", "CK-DOK1"))
        Assert.Equal(0, V.DataRowCount)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub Logo_EklenirKaydedilirYuklenir_Kaldirilinca()
        Dim Kart = YeniKart()
        Kart.txtsatkod.Text = "CK-LOGO1"
        Kart.txtsatunvan.Text = "Logolu"
        ' Any image in the logo box is written to RESIMLER on save. The 12×7 size is read back to
        ' prove the same picture returns.
        Kart.txtlogo.Image = New Drawing.Bitmap(12, 7)
        Using New Diyalog(DialogResult.Yes, DialogResult.OK)
            Kart.btnKaydet.PerformClick()
        End Using
        Assert.Equal(1, Say("RESIMLER", "RESIMKOD=@p0 AND RESIMMODUL=2", "CK-LOGO1"))
        Kart.Close()
        Kart = EskiKart("CK-LOGO1")
        Assert.Equal(New Drawing.Size(12, 7), Kart.txtlogo.Image.Size)
        ' Removing the photo and saving again clears the stored picture. On reload the box shows
        ' the built-in placeholder image.
        Kart.btnFotoKaldir.PerformClick()
        Using New Diyalog(DialogResult.Yes, DialogResult.OK)
            Kart.btnKaydet.PerformClick()
        End Using
        Kart.Close()
        Kart = EskiKart("CK-LOGO1")
        Assert.Equal(Global.DortaNex.My.Resources.Resources.ResimYok.Size, Kart.txtlogo.Image.Size)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub Potansiyel_MusteriVeTedarikciKaydedilirListedenAcilir()
        ' In the prospect module the card is stored in SATKART instead of CARKART. Its addresses
        ' use ADRMODUL 43, and its window and status texts name the prospect type.
        Dim Kart = KartKaydet("POT-T1", "Aday Müşteri", Moduller.Potansiyel, FrmCariKart.PotType.Musteri)
        Assert.Equal("Potansiyel Müşteri Kartı", Kart.Text)
        Assert.Equal("Eski Potansiyel Müşteri Adayı", Kart.txtdurum.Text)
        Assert.Equal("Aday Müşteri", Sunucu.Deger("SELECT SATUNVAN FROM SATKART WHERE SATKOD=@p0", "POT-T1"))
        Assert.Equal(3, Say("ADRESLER", "ADRKOD1=@p0 AND ADRMODUL=43", "POT-T1"))
        Kart.Close()
        Kart = KartKaydet("TED-T1", "Aday Tedarikçi", Moduller.Potansiyel, FrmCariKart.PotType.Tedarikci)
        Assert.Equal("Eski Potansiyel Tedarikçi Adayı", Kart.txtdurum.Text)
        ' The supplier list keeps to the supplier range (TED...): the customer prospect is not in it.
        Dim Kodlar As New List(Of String)
        ' The handler first records every code the list shows, then picks TED-T1 through Secen.
        ' That lets the test check both what the list contains and which card was opened.
        Using D As New Diyalog(CType(Sub(f As Form)
                                         Dim V = CType(f.Controls.OfType(Of DevExpress.XtraGrid.GridControl).First.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                                         Kodlar.AddRange(Enumerable.Range(0, V.DataRowCount).Select(Function(i) CStr(V.GetRowCellValue(i, "SATKOD")).Trim))
                                         Secen("SATKOD", "TED-T1")(f)
                                     End Sub, Action(Of Form)))
            Kart.btnList.PerformClick()
            Assert.Equal({"Potansiyel Tedarikçi Listesi"}, D.Metinler)
        End Using
        Assert.Contains("TED-T1", Kodlar)
        Assert.DoesNotContain("POT-T1", Kodlar)
        Assert.Equal("Aday Tedarikçi", Kart.txtsatunvan.Text)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub NitelikliHaleGetir_AdayCariKartOlur_TekrarindaCariyiAcar()
        KartKaydet("POT-N1", "Nitelikli Aday", Moduller.Potansiyel).Close()
        Dim Kart = EskiKart("POT-N1", Moduller.Potansiyel)
        ' A saved prospect can be qualified.
        Assert.True(Kart.btnNitelikliHaleGetir.Enabled)
        ' Qualifying turns the form into a new account card. The title is carried over and the
        ' prospect code goes to the special card number field. The account code is typed
        ' afterwards.
        Kart.btnNitelikliHaleGetir.PerformClick()
        Assert.Equal("Yeni Cari Kartı", Kart.txtdurum.Text)
        Assert.Equal("Nitelikli Aday", Kart.txtsatunvan.Text)
        Assert.Equal("POT-N1", Kart.txtOzelKartNo.Text)
        Kart.txtsatkod.Text = "CK-NIT1"
        Using New Diyalog(DialogResult.Yes, DialogResult.OK)
            Kart.btnKaydet.PerformClick()
        End Using
        ' Saving links both ways: the account records the prospect code, and the prospect records
        ' the new account code.
        Assert.Equal("POT-N1", Sunucu.Deger("SELECT CAROZELKARTNO FROM CARKART WHERE CARKOD=@p0", "CK-NIT1"))
        Assert.Equal("CK-NIT1", Sunucu.Deger("SELECT SATOZELKARTNO FROM SATKART WHERE SATKOD=@p0", "POT-N1"))
        Kart.Close()
        Kart = EskiKart("POT-N1", Moduller.Potansiyel)
        ' A second qualify only tells the user the card was already qualified. After Yes, the form
        ' opens the linked account card instead of making a new one.
        Using D As New Diyalog(DialogResult.Yes)
            Kart.btnNitelikliHaleGetir.PerformClick()
            Assert.StartsWith("Kart Daha Önce Nitelikli Hale Getirilmiştir", D.Metinler.Single)
        End Using
        Assert.Equal("Eski Cari Kartı", Kart.txtdurum.Text)
        Assert.Equal("CK-NIT1", Kart.txtsatkod.Text)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub Seciciler_SecimiAlaninaYazar()
        ' Each lookup table gets one known row, so every picker below has a row to double-click.
        ' The region rows form a chain: each row's BOLGEUSTGRUP names its parent region.
        Sunucu.Deger("INSERT INTO OZELKOD (OZKMODUL, OZKNO, OZKKOD, OZKACIKLAMA) VALUES (2, 1, 'OZ-CK', 'Özel')")
        Sunucu.Deger("INSERT INTO CARGRUP (CARGRPKOD, CARGRPACIKLAMA) VALUES ('GRP-CK', 'Grup')")
        Sunucu.Deger("INSERT INTO DNMASTER..VERDAIRE (VERADI, VERIL) VALUES ('Kadıköy VD', 'İstanbul')")
        Sunucu.Deger("INSERT INTO DNMASTER..DOVIZKOD (DOVKOD, DOVADI) VALUES ('CKD', 'Döviz')")
        Sunucu.Deger("INSERT INTO DNMASTER..DOVIZTUR (DOVTURKOD, DOVTURADI) VALUES ('CKT', 'Tür')")
        Sunucu.Deger("INSERT INTO CARFIYAT (CARFIYNO, CARFIYACIKLAMA) VALUES (77, 'Liste 77')")
        Sunucu.Deger("INSERT INTO STKFIYATTIP (STKFIYNO, STKFIYACIKLAMA) VALUES (78, 'Tip 78')")
        Sunucu.Deger("INSERT INTO DNMASTER..BOLGEADRES (BOLGETIP, BOLGEADI, BOLGEUSTGRUP) VALUES (1, 'Türkiye', ''), (2, 'İzmir', 'Türkiye'), (3, 'Bornova', 'İzmir')")
        Sunucu.Deger("INSERT INTO MUHHESAP (MUHKOD, MUHADI1) VALUES ('120.CK', 'Alıcılar')")
        Sunucu.Deger("INSERT INTO STKKART (STKKOD, STKCINS, STKBRM) VALUES ('STK-CK', 'Vida', 'AD')")
        Dim Kart = YeniKart()
        ' Opens the field's picker through the given button, picks the row whose column holds the
        ' value, and checks that the field now shows it.
        Dim Sec = Sub(editor As ButtonEdit, alan As String, deger As String, dugme As Integer)
                      Using New Diyalog(Secen(alan, deger))
                          editor.PerformClick(editor.Properties.Buttons(dugme))
                      End Using
                      Assert.Equal(deger, editor.Text)
                  End Sub
        Sec(Kart.txtsatozkod1, "OZKKOD", "OZ-CK", 0)
        Sec(Kart.txtcargrup, "CARGRPKOD", "GRP-CK", 0)
        Sec(Kart.txtsatvergidaire, "VERADI", "Kadıköy VD", 0)
        Sec(Kart.txtSatDovKod, "DOVKOD", "CKD", 0)
        Sec(Kart.txtSatDovTur, "DOVTURKOD", "CKT", 0)
        Sec(Kart.txtSatFiyListesi, "CARFIYNO", "77", 0)
        Sec(Kart.txtSatAlisFiyNo, "STKFIYNO", "78", 0)
        Sec(Kart.txtSatSatisFiyNo, "STKFIYNO", "78", 0)
        Sec(Kart.txtmuhkodu, "MUHKOD", "120.CK", 0)
        ' The address grid's country, province and district.
        Kart.GridViewAdresler.FocusedRowHandle = 0
        ' Country, province and district are grid cell editors, so each is created from its
        ' repository item while address row 0 is focused. Each choice lands in that row's matching
        ' column.
        For Each Secim In {(Kart.seculke, "Ülke", "Türkiye"), (Kart.secil, "İl", "İzmir"), (Kart.secilce, "İlçe", "Bornova")}
            Dim Hucre = CType(Secim.Item1.CreateEditor, ButtonEdit)
            Using New Diyalog(Secen("BOLGEADI", Secim.Item3))
                Hucre.PerformClick(Hucre.Properties.Buttons(0))
            End Using
            Assert.Equal(Secim.Item3, Kart.GridViewAdresler.GetRowCellValue(0, Secim.Item2))
        Next
        Kart.Dispose()
        ' The supplier tab's stock code, on an existing card.
        KartKaydet("CK-SEC1", "Seçici").Close()
        Kart = EskiKart("CK-SEC1")
        ' The supplier grid's stock picker writes into row 0, which is focused first.
        Kart.gridViewTedarik.FocusedRowHandle = 0
        Dim Stok = CType(Kart.secStkKod.CreateEditor, ButtonEdit)
        Using New Diyalog(Secen("STKKOD", "STK-CK"))
            Stok.PerformClick(Stok.Properties.Buttons(0))
        End Using
        Assert.Equal("STK-CK", Kart.gridViewTedarik.GetRowCellValue(0, "STKTEDSTKKOD"))
        ' The supplier grid was changed, so closing asks a question, and Yes answers it.
        Using New Diyalog(DialogResult.Yes)
            Kart.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MuhasebeKartButonu_TiklananAlanınHesabiniAcar()
        Sunucu.Deger("INSERT INTO MUHHESAP (MUHKOD, MUHADI1) VALUES ('320.CK', 'Satıcılar')")
        Dim Kart = YeniKart()
        Kart.txtsatkod.Text = "CK-MUH1"
        Kart.txtsatunvan.Text = "Muhasebeli"
        ' Button 1 of an accounting field opens the accounting card for the code typed in that
        ' field. For an existing account the name field is shown empty.
        Kart.txtekchar1.Text = "320.CK"
        Kart.txtekchar1.PerformClick(Kart.txtekchar1.Properties.Buttons(1))
        Dim Hesap = AcikKapat(Of ObredexMuhasebeForms.FrmMuhasebeKarti)().Single
        Assert.Equal("320.CK", Hesap.txtmuhkod.Text)
        Assert.Equal("", Hesap.txtmuhadi1.Text)
        ' A code with no account opens a new account card filled from the field and the title.
        Kart.txtmuhkodu.Text = "999.CK"
        Kart.txtmuhkodu.PerformClick(Kart.txtmuhkodu.Properties.Buttons(1))
        Hesap = AcikKapat(Of ObredexMuhasebeForms.FrmMuhasebeKarti)().Single
        Assert.Equal("999.CK", Hesap.txtmuhkod.Text)
        Assert.Equal("Muhasebeli", Hesap.txtmuhadi1.Text)
        Kart.Dispose()
    End Sub

    <Fact>
    Public Sub DisaAktarYazdirKayitBilgisi()
        KartKaydet("CK-EXP1", "Aktarılan").Close()
        Dim Kart = YeniKart()
        ' An unsaved card can't be printed: the button is off until the card is saved.
        Assert.False(Kart.btnYazdir.Enabled)
        Kart.Eski_carkart("CK-EXP1")
        Kart.XtraTabControl1.SelectedTabPage = Kart.tabDetay
        Dim Ekleyen = ""
        ' The record-info dialog binds a list with one entry. The handler drains messages so that
        ' binding is in place, reads who added the record, and then cancels.
        Dim Bilgi As Action(Of Form) = Sub(f As Form)
                                           Application.DoEvents()
                                           Ekleyen = CType(CType(f, FrmKayitBilgi).HtmlContentControl1.DataContext, List(Of FrmKayitBilgi.KayitBilgisi)).Single.Ekleyen
                                           f.DialogResult = DialogResult.Cancel
                                       End Sub
        ' Nine answers for nine buttons, in click order. The first eight only close their dialogs,
        ' so the test checks each window's title; the ninth reads the record info.
        Using D As New Diyalog(Kapatan, Kapatan, Kapatan, Kapatan, Kapatan, Kapatan, Kapatan, Kapatan, Bilgi)
            Kart.btnAdresDisaVer.PerformClick()
            Kart.btnHareketDisaVer.PerformClick()
            Kart.btnTeknikNotDisaVer.PerformClick()
            Kart.BarButtonItem10.PerformClick()
            Kart.BarButtonItem24.PerformClick()
            Kart.BarButtonItem25.PerformClick()
            Kart.BarButtonItem26.PerformClick()
            Kart.btnYazdir.PerformClick()
            Kart.btnKayitBilgisi.PerformClick()
            Assert.Equal({"Dışa Aktar - Cari Adres Bilgileri", "Dışa Aktar - Hesap Dökümü Listesi", "Dışa Aktar - Teknik Not Listesi",
                          "Hareket Listesi", "Müşteri Teknik Notları", "Müşteri Teknik Notları", "Müşteri Teknik Notları", "Yazdır", "Kayıt Bilgisi"}, D.Metinler)
        End Using
        ' The card's adder is recorded as "1".
        Assert.Equal("1", Ekleyen)
        Kart.Close()
    End Sub

    <Fact>
    Public Sub Kapatirken_DegisiklikVarsaSorar()
        KartKaydet("CK-KAP1", "Kapanan").Close()
        Dim Kart = EskiKart("CK-KAP1")
        Kart.txtsatunvan.Text = "Değişti"
        ' A changed card asks on close. Answering No leaves the form open, and Yes closes and
        ' disposes it.
        Using D As New Diyalog(DialogResult.No)
            Kart.btnKapat.PerformClick()
            Assert.Equal({Ileti.AskCloseSave}, D.Metinler)
        End Using
        Assert.True(Kart.Visible)
        Using New Diyalog(DialogResult.Yes)
            Kart.btnKapat.PerformClick()
        End Using
        Assert.True(Kart.IsDisposed)
        Kart = EskiKart("CK-KAP1")
        ' An unchanged card closes without any question.
        Using D As New Diyalog()
            Kart.btnKapat.PerformClick()
            Assert.Empty(D.Metinler)
        End Using
        Assert.True(Kart.IsDisposed)
    End Sub

    <Fact>
    Public Sub Lisans_ModulSekmeleriGizliFaturaKapali()
        KartKaydet("CK-LIS1", "Lisanssız").Close()
        ' Both a new and an existing card hide the module tabs and disable the invoice button.
        For Each Kart In {YeniKart(), EskiKart("CK-LIS1")}
            Assert.False(Kart.tabAktivite.PageVisible)
            Assert.False(Kart.tabSiparis.PageVisible)
            Assert.False(Kart.tabSevkiyat.PageVisible)
            Assert.False(Kart.tabTeklif.PageVisible)
            Assert.False(Kart.tabServis.PageVisible)
            Assert.False(Kart.btnYeniCariFatura.Enabled)
            Kart.Dispose()
        Next
    End Sub
    <Fact>
    Public Sub KodButonu_DesenYazilmazsaSonKaydedilenKoddanDevamEder()
        KartKaydet("CKZ0041", "Son Kayıt").Close()
        Dim Kart = YeniKart()
        ' With an empty field, button 1 continues from the last saved code: after CKZ0041 it gives
        ' CKZ0042.
        Kart.txtsatkod.PerformClick(Kart.txtsatkod.Properties.Buttons(1))
        Assert.Equal("CKZ0042", Kart.txtsatkod.Text)
        Kart.Dispose()
    End Sub

    <Fact>
    Public Sub SonrakiKod_RakamlariTasiyarakArtirir_KullanilaniAtlar()
        ' The trailing digits are increased with carry and zero padding kept: CR0099 becomes
        ' CR0100. When the digits run out of width the number grows instead: A99 becomes A100. A
        ' code with no digits throws.
        Assert.Equal("CR0100", CariKartGuvenligi.SonrakiKod("CR0099"))
        Assert.Equal("A100", CariKartGuvenligi.SonrakiKod("A99"))
        Assert.Throws(Of InvalidOperationException)(Function() CariKartGuvenligi.SonrakiKod("ABC"))
        Dim Kullanilan As New HashSet(Of String) From {"K002", "K003"}
        ' The next free code skips every code the predicate reports as used: K002 and K003 are
        ' taken, so K004 is returned.
        Assert.Equal("K004", CariKartGuvenligi.SonrakiBosKod("K001", AddressOf Kullanilan.Contains))
    End Sub

    <Fact>
    Public Sub Zorunluluklar_AdresTekTamSatirYeter_NakitOdemeGunuIstemez()
        ' Both parameters are set, so an address and a payment day are required. The Finally block
        ' removes them again.
        Sunucu.Deger("INSERT INTO PARAMETRE (PARMODUL, PARADI, PARDEGER) VALUES (2, 'GAdresZorunlu', '1'), (2, 'GOdemeGunZorunlu', '1')")
        Try
            Dim Adresler As New DataTable
            Adresler.Columns.Add("Adres 1")
            ' With both address rows empty, the check reports "Adres 1" on row 0, the first row it
            ' finds incomplete.
            Adresler.Rows.Add("")
            Adresler.Rows.Add("")
            Dim Alanlar As New Dictionary(Of String, String) From {{"txtsatkod", "K1"}, {"txtsatunvan", "Ünvan"}, {"txtodemesekli", "Vadeli"}, {"txtodemegun", "0"}}
            Dim Eksik = CariKartZorunluluklari.KontrolEt(Moduller.Cari, Alanlar, Adresler)
            Assert.Equal(("Adres 1", 0), (Eksik.Alan, Eksik.AdresSatiri))
            ' One complete address row is enough. The next missing item is then the payment day,
            ' because 0 does not count for a "Vadeli" method.
            Adresler.Rows(1)("Adres 1") = "Cadde 1"
            Assert.Equal("txtodemegun", CariKartZorunluluklari.KontrolEt(Moduller.Cari, Alanlar, Adresler).Alan)
            ' For a cash method the payment day is not required, and with nothing missing the
            ' check returns Nothing.
            Alanlar("txtodemesekli") = "Nakit"
            Assert.Null(CariKartZorunluluklari.KontrolEt(Moduller.Cari, Alanlar, Adresler))
        Finally
            Sunucu.Deger("DELETE FROM PARAMETRE WHERE PARMODUL=2 AND PARADI IN ('GAdresZorunlu', 'GOdemeGunZorunlu')")
        End Try
    End Sub
End Class
