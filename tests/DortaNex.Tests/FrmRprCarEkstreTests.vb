Imports ObredexCommon

''' <summary>
''' The xUnit collection runs its classes one after another on the shared Sunucu fixture, so the
''' seeded vouchers below are not changed by another test while these run.
''' </summary>
<Collection("Sunucu")>
Public Class FrmRprCarEkstreTests
    Private ReadOnly Sunucu As Sunucu
    ''' <summary>
    ''' xUnit makes a new instance per test; this shared flag limits seeding to the first one.
    ''' </summary>
    Private Shared Hazir As Boolean

    ''' <summary>
    ''' EKS1: 300 debit before the period, 1000 debit on 05.01, 400 credit on 10.03, 50 debit after the period.
    ''' EKS2: 250 debit on 10.03 (the same voucher), 100 credit (10 USD) on 31.12.
    ''' EKS3: 70 credit (a credit balance). EKS4: 20 debit and 20 credit (no balance).
    ''' </summary>
    Public Sub New(sunucu As Sunucu)
        Me.Sunucu = sunucu
        If Hazir Then Return
        Hazir = True
        For Each Kod In {"EKS1", "EKS2", "EKS3", "EKS4"}
            Cari(sunucu, Kod)
        Next
        ' EKS2's special code 1 is set to BOLGE2, so filtering on that code keeps only EKS2.
        sunucu.Deger("UPDATE CARKART SET CAROZKOD1='BOLGE2' WHERE CARKOD='EKS2'")
        ' EKS4's flag is cleared, so it is the account dropped when chkCalismayanKartlar is
        ' unchecked.
        sunucu.Deger("UPDATE CARKART SET CARCALFLAG=0 WHERE CARKOD='EKS4'")
        ' This row gives BOLGE2 a description, so the special-code picker can list it.
        sunucu.Deger("INSERT INTO OZELKOD (OZKMODUL, OZKNO, OZKKOD, OZKACIKLAMA) VALUES (2, 1, 'BOLGE2', 'Bölge 2')")
        ' This line is dated before the 2026 period, so in period listings it shows up only in
        ' EKS1's carried-forward (Nakli Yekun) row of 300.
        Fis(#12/20/2025#, "EKS-1", 2, Satir("EKS1", 1, 300))
        Fis(#1/5/2026#, "EKS-2", 2, Satir("EKS1", 1, 1000))
        ' One voucher carries lines for two accounts; islemTip 4 is what the statement later
        ' displays as "4-Havale/EFT".
        Fis(#3/10/2026#, "EKS-3", 2, Satir("EKS1", 2, 400, islemTip:=4), Satir("EKS2", 1, 250, islemTip:=4))
        Fis(#12/31/2026#, "EKS-4", 2, Satir("EKS2", 2, 100, 10))
        ' This line is dated after the period's end, so the 50 never shows up in the 2026
        ' listings.
        Fis(#1/10/2027#, "EKS-5", 2, Satir("EKS1", 1, 50))
        Fis(#2/1/2026#, "EKS-6", 2, Satir("EKS3", 2, 70))
        Fis(#2/1/2026#, "EKS-7", 2, Satir("EKS4", 1, 20), Satir("EKS4", 2, 20))
    End Sub

    ''' <summary>The statement as the main window opens it, for the accounts and the period given.</summary>
    Private Function Ekstre(kod1 As String, kod2 As String, ilk As Object, son As Object) As FrmRprCarEkstre
        ' Yeni runs before Show, and the criteria are set afterwards, so the test's values replace
        ' whatever the window filled in.
        Dim Frm As New FrmRprCarEkstre
        Frm.Yeni()
        Frm.Show()
        Frm.txtCarKod.Text = kod1
        Frm.txtCarKod2.Text = kod2
        ' The dates are passed as EditValue objects, so Nothing leaves a date empty.
        Frm.txtIlkTar.EditValue = ilk
        Frm.txtSonTar.EditValue = son
        Return Frm
    End Function

    ''' <summary>The statement's rows as shown: account, date, debit, credit, balance, FX balance.</summary>
    Private Shared Function Satirlar(frm As FrmRprCarEkstre) As List(Of String)
        ' Each grid row becomes one string of six columns. Decimal cells use invariant "0.##", so
        ' 1300.00 gives "1300" and -10.00 gives "-10". All other cells, such as the account code
        ' and the TARIH text, are written with their own ToString.
        Dim v = frm.GridViewDetay
        Return Enumerable.Range(0, v.DataRowCount).Select(Function(h) String.Join(" ", {"CARHARCARKOD", "TARIH", "BORCTUTAR", "ALACAKTUTAR", "BAKIYE", "DOVBAKIYE"}.Select(
            Function(f) If(TypeOf v.GetRowCellValue(h, f) Is Decimal, CDec(v.GetRowCellValue(h, f)).ToString("0.##", Globalization.CultureInfo.InvariantCulture), v.GetRowCellValue(h, f).ToString)))).ToList
    End Function

    <Fact>
    Public Sub Listele_IkiCari_NakliYekunHareketlerVeToplam()
        Using Frm = Ekstre("EKS1", "EKS2", #1/1/2026#, #12/31/2026#)
            Frm.btnListe.PerformClick()
            ' Listing switches the window to the report tab.
            Assert.Same(Frm.tabRapor, Frm.XtraTabControl1.SelectedTabPage)
            ' EKS1 is traced as follows: 300 carried forward, then 300 + 1000 = 1300, then 1300 -
            ' 400 = 900. The total's debit of 1300 includes the carried 300. For EKS2: 0 carried,
            ' then 250, then 250 - 100 = 150, and the 10 USD credit gives an FX balance of -10.
            Assert.Equal({"EKS1 Nakli Yekun 300 0 300 0",
                          "EKS1 05.01.2026 1000 0 1300 0",
                          "EKS1 10.03.2026 0 400 900 0",
                          "EKS1 Toplam 1300 400 900 0",
                          "EKS2 Nakli Yekun 0 0 0 0",
                          "EKS2 10.03.2026 250 0 250 0",
                          "EKS2 31.12.2026 0 100 150 -10",
                          "EKS2 Toplam 250 100 150 -10"}, Satirlar(Frm))
            ' Row 2 is EKS1's 10.03 line, posted with islemTip 4.
            Assert.Equal("4-Havale/EFT", Frm.GridViewDetay.GetRowCellDisplayText(2, "CARHARISTIPNO"))
            Assert.Equal("ADMIN", Frm.GridViewDetay.GetRowCellDisplayText(1, "SIRLOGILKKULKOD"))
            ' The summary pivot uses the same data source as the detail grid, so it sums the
            ' listed rows.
            Assert.Same(Frm.GridControl1.DataSource, Frm.Pivot.DataSource)
        End Using
    End Sub

    <Fact>
    Public Sub Listele_IlkTarihYok_IlkHarekettenBaslar()
        Using Frm = Ekstre("EKS1", "EKS1", Nothing, #12/31/2026#)
            Frm.btnListe.PerformClick()
            ' With no start date nothing is carried forward (0). The 2025 line becomes an ordinary
            ' movement instead, and the running balance still ends at 900. The 2027 line stays out
            ' because of the end date.
            Assert.Equal({"EKS1 Nakli Yekun 0 0 0 0",
                          "EKS1 20.12.2025 300 0 300 0",
                          "EKS1 05.01.2026 1000 0 1300 0",
                          "EKS1 10.03.2026 0 400 900 0",
                          "EKS1 Toplam 1300 400 900 0"}, Satirlar(Frm))
        End Using
    End Sub

    <Fact>
    Public Sub Listele_BakiyeSecenekleriCarileriSecer()
        Using Frm = Ekstre("EKS1", "EKS4", #1/1/2026#, #12/31/2026#)
            Frm.btnListe.PerformClick()
            ' For the range EKS1 to EKS4, the default options list the debit balances (EKS1, EKS2)
            ' and the credit balance (EKS3). EKS4, which nets to zero, is not listed.
            Assert.Equal({"EKS1", "EKS2", "EKS3"}, Satirlar(Frm).Select(Function(s) s.Split(" "c)(0)).Distinct)
            Frm.chkBorcBakiyesi.Checked = False
            Frm.chkBakiyesizler.Checked = True
            Frm.btnListe.PerformClick()
            ' Without debit balances but with zero-balance accounts, the list is EKS3 and EKS4;
            ' Distinct keeps them in their first-seen order.
            Assert.Equal({"EKS3", "EKS4"}, Satirlar(Frm).Select(Function(s) s.Split(" "c)(0)).Distinct)
            Frm.chkCalismayanKartlar.Checked = False
            Frm.btnListe.PerformClick()
            ' Excluding inactive cards drops EKS4, whose flag was cleared in the constructor.
            Assert.Equal({"EKS3"}, Satirlar(Frm).Select(Function(s) s.Split(" "c)(0)).Distinct)
        End Using
    End Sub

    <Fact>
    Public Sub Listele_SecilenOzelKodVeEkleyenSuzer()
        ' The two actions answer, in order, the special-code picker (choosing BOLGE2) and the user
        ' picker (choosing KULKOD 1).
        Using Frm = Ekstre("EKS1", "EKS4", #1/1/2026#, #12/31/2026#),
              Cevap As New Diyalog(CType(Sub(f As Form) Sec(f, "OZKKOD", "BOLGE2"), Action(Of Form)), CType(Sub(f As Form) Sec(f, "KULKOD", 1), Action(Of Form)))
            Frm.txtOzelKod11.PerformClick(Frm.txtOzelKod11.Properties.Buttons(0))
            ' The upper bound is copied from the lower one, so the range is BOLGE2 to BOLGE2 and
            ' only EKS2 matches.
            Frm.txtOzelKod21.Text = Frm.txtOzelKod11.Text
            Frm.btnListe.PerformClick()
            Assert.Equal({"EKS2"}, Satirlar(Frm).Select(Function(s) s.Split(" "c)(0)).Distinct)
            Frm.txtEkleyen.PerformClick(Frm.txtEkleyen.Properties.Buttons(0))
            Assert.Equal("1", Frm.txtEkleyen.Text)
            Frm.txtGuncelleyen.Text = "1"
            Frm.btnListe.PerformClick()
            ' With creator and updater both 1, EKS2's four rows remain: carried forward, 10.03,
            ' 31.12 and Toplam.
            Assert.Equal(4, Frm.GridViewDetay.DataRowCount)
            Frm.txtEkleyen.Text = "2"
            Frm.btnListe.PerformClick()
            Assert.Equal(0, Frm.GridViewDetay.DataRowCount)
        End Using
    End Sub

    <Fact>
    Public Sub Ozet_SatirAlanindakiCarileriToplar()
        Using Frm = Ekstre("EKS1", "EKS2", #1/1/2026#, #12/31/2026#)
            Frm.btnListe.PerformClick()
            Frm.XtraTabControl2.SelectedTabPage = Frm.XtraTabPage4
            ' Alan finds a pivot field by its data field name; First throws if no field has that
            ' name.
            Dim Alan = Function(ad As String) Frm.Pivot.Fields.Cast(Of DevExpress.XtraPivotGrid.PivotGridField).First(Function(p) p.FieldName = ad)
            Alan("CARHARCARKOD").Area = DevExpress.XtraPivotGrid.PivotArea.RowArea
            Alan("ALACAKTUTAR").Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
            Frm.Pivot.RefreshData()
            Dim Ozet = CType(Kontroller(Frm.Pivot).OfType(Of DataGridView).First.DataSource, System.Data.DataTable)
            ' The total rows are part of the data source, so each account's credit counts twice:
            ' EKS1 is 400 + 400 = 800, EKS2 is 100 + 100 = 200, and the grand total is 1000.
            Assert.Equal({"EKS1 800", "EKS2 200", "Genel Toplam 1000"}, Ozet.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & " " & CDec(r(1)).ToString("0")).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub CariKod_EnterIleBulunur_SeciciIleSecilir()
        Using Frm = Ekstre("eks3", "", Nothing, Nothing)
            ' The code is typed in lower case, yet Enter still finds EKS3 and fills its title.
            Tus(Frm.txtCarKod, Keys.Enter)
            Assert.Equal("EKS3 Ticaret", Frm.txtCarUnvan.Text)
            ' Ctrl+Add must copy the first account into the second account's fields.
            Tus(Frm.txtCarKod, Keys.Add Or Keys.Control)
            Assert.Equal("EKS3 Ticaret", Frm.txtCarUnvan2.Text)
            Using New Diyalog(CType(Sub(f As Form)
                                        Dim Liste = CType(f, FrmListCarKart)
                                        Try
                                            Liste.txtAra.Text = "EKS4"
                                            Tus(Liste.txtAra, Keys.Enter)
                                            Odakla(Liste.GridViewCariListesi, "CARKOD", "EKS4")
                                            CiftTikla(Liste.GridControl1)
                                        Finally
                                            ' If any step above fails before the double-click
                                            ' closes the list with OK, the list is cancelled so it
                                            ' does not stay open.
                                            If f.DialogResult <> DialogResult.OK Then Vazgec(f)
                                        End Try
                                    End Sub, Action(Of Form)))
                Frm.txtCarKod2.PerformClick(Frm.txtCarKod2.Properties.Buttons(0))
            End Using
            Assert.Equal("EKS4", Frm.txtCarKod2.Text)
            Assert.Equal("EKS4 Ticaret", Frm.txtCarUnvan2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TumunuKaldir_BosListe_YazdirVeriYokDer()
        Using Frm = Ekstre("EKS1", "EKS2", #1/1/2026#, #12/31/2026#), Cevap As New Diyalog()
            ' With every transaction type unchecked the listing is empty, and printing only
            ' reports that there is no data.
            Frm.btnIslemTipiTumKaldir.PerformClick()
            Assert.Equal(0, Frm.CheckedListBoxIslemCinsi.CheckedItems.Count)
            Frm.btnListe.PerformClick()
            Assert.Equal(0, Frm.GridViewDetay.DataRowCount)
            Frm.btnYazdir.PerformClick()
            Assert.Equal({"Yazdırılacak Veri Bulunamadı ..."}, Cevap.Metinler)
            Frm.btnIslemTipiTumIsaretle.PerformClick()
            Frm.btnModulTumKaldir.PerformClick()
            Frm.btnModulTumIsaretle.PerformClick()
            Frm.btnFisTipiTumKaldir.PerformClick()
            Frm.btnFisTipiTumIsaretle.PerformClick()
            Frm.btnListe.PerformClick()
            ' After every list is checked again, the result is the full 8-row two-account listing.
            Assert.Equal(8, Frm.GridViewDetay.DataRowCount)
        End Using
    End Sub

    <Fact>
    Public Sub Yazdir_IlkCariIcinTasarimAcar()
        Dim Metin = ""
        ' The answer copies the text of the design window that printing opens and then cancels it;
        ' Metin is checked only after the window and form are gone.
        Using Frm = Ekstre("EKS1", "EKS2", #1/1/2026#, #12/31/2026#), Cevap As New Diyalog(CType(Sub(f As Form)
                                                                                            Metin = Yazilar(f)
                                                                                            Vazgec(f)
                                                                                        End Sub, Action(Of Form)))
            Frm.btnListe.PerformClick()
            Frm.btnYazdir.PerformClick()
        End Using
        Assert.Contains("RRCarEkstre", Metin)
        ' The design window opens for the first listed account, EKS1.
        Assert.Contains("Kayıt: EKS1", Metin)
    End Sub

    <Fact>
    Public Sub DisaVer_EkstreyiAktarir()
        Using Frm = Ekstre("EKS1", "EKS2", #1/1/2026#, #12/31/2026#), Cevap As New Diyalog(DialogResult.Cancel)
            Frm.btnListe.PerformClick()
            Frm.btnDisaVer.PerformClick()
            ' The export dialog is cancelled, and only its title is recorded.
            Assert.Equal({"Dışa Aktar - Cari Ekstre"}, Cevap.Metinler)
        End Using
    End Sub

    <Fact>
    Public Sub CiftTik_LisansYokkenFisAcmaz()
        Using Frm = Ekstre("EKS1", "EKS1", #1/1/2026#, #12/31/2026#)
            Frm.btnListe.PerformClick()
            ' Row 1 is EKS1's 05.01 movement line, not a summary row.
            Frm.GridViewDetay.FocusedRowHandle = 1
            Dim Onceki = Application.OpenForms.Count
            CiftTikla(Frm.GridControl1)
            ' The number of open forms does not change, so the double-click opened no voucher
            ' window.
            Assert.Equal(Onceki, Application.OpenForms.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Temizle_KriterleriSifirlar()
        Using Frm = Ekstre("EKS1", "EKS2", #1/1/2025#, #12/31/2025#)
            Frm.btnFisTipiTumKaldir.PerformClick()
            Frm.btnListe.PerformClick()
            Frm.btnTemizle.PerformClick()
            Assert.Equal("", Frm.txtCarKod.Text)
            ' Clearing sets the start date back to 1 January of the current year and checks every
            ' voucher type again.
            Assert.Equal(DateSerial(Today.Year, 1, 1), Frm.txtIlkTar.EditValue)
            Assert.Equal(Frm.CheckedListBoxFisTipleri.ItemCount, Frm.CheckedListBoxFisTipleri.CheckedItems.Count)
            Assert.Same(Frm.tabKriterler, Frm.XtraTabControl1.SelectedTabPage)
            Assert.Equal(0, Frm.GridViewDetay.DataRowCount)
            Frm.btnKapat.PerformClick()
            ' After clearing, closing asks nothing (none of the dialogs is answered here) and the
            ' window is disposed.
            Assert.True(Frm.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub Kapat_KriterDegistiyseSorar()
        Using Frm As New FrmRprCarEkstre, Cevap As New Diyalog(DialogResult.No, DialogResult.Yes)
            Frm.Yeni()
            Frm.Show()
            ' Unchecking one voucher type changes the criteria, so closing now asks first.
            Frm.CheckedListBoxFisTipleri.SetItemChecked(0, False)
            Frm.btnKapat.PerformClick()
            Assert.False(Frm.IsDisposed)
            ' The first question is answered No and the window stays; the second is answered Yes
            ' and it closes, so two questions are recorded.
            Frm.btnKapat.PerformClick()
            Assert.True(Frm.IsDisposed)
            Assert.Equal(2, Cevap.Metinler.Count)
            Assert.Contains("Kapatmak", Cevap.Metinler(0))
        End Using
    End Sub
End Class
