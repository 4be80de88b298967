Imports ObredexCommon

<Collection("Sunucu")>
Public Class FrmListCarHarTests
    Private ReadOnly Sunucu As Sunucu
    ''' <summary>
    ''' Shared so the seeded reference numbers survive across the fresh instance xUnit builds for
    ''' each test. RefA stays 0 until seeding has run, and the constructor uses that as its
    ''' once-only guard.
    ''' </summary>
    Private Shared RefA, RefFat As Integer

    Public Sub New(sunucu As Sunucu)
        Me.Sunucu = sunucu
        ' Only the first instance seeds; later tests reuse the two accounts and two vouchers. If
        ' seeding throws before RefA is set, the next instance runs the account inserts again.
        If RefA <> 0 Then Return
        Cari(sunucu, "LCH1")
        Cari(sunucu, "LCH2")
        ' RefA is a two-line voucher of source 2: 640 debit (flag 1) to LCH1 and 640 credit (flag
        ' 2) to LCH2. RefFat is a one-line voucher of source 3 with 59 debit to LCH2, used
        ' wherever a single row must be focused.
        RefA = Fis(#4/1/2026#, "LCH-A", 2, Satir("LCH1", 1, 640), Satir("LCH2", 2, 640))
        RefFat = Fis(#4/2/2026#, "LCH-F", 3, Satir("LCH2", 1, 59))
    End Sub

    ''' <summary>
    ''' A picker (dialog True) stays hidden because the test opens it with ShowDialog. A plain list
    ''' is shown at once, because the tests read its grid right after.
    ''' </summary>
    Private Function Liste(dialog As Boolean) As FrmListCarHar
        Dim Frm As New FrmListCarHar(dialog)
        If Not dialog Then Frm.Show()
        Return Frm
    End Function

    <Fact>
    Public Sub Liste_HareketleriFisBilgisiyleGosterir()
        Using Frm = Liste(False)
            Dim v = Frm.GridViewCarFisKalemListesi
            ' Each voucher line is its own row, so the two-line voucher RefA must appear exactly
            ' twice under its reference number.
            Assert.Equal(2, Enumerable.Range(0, v.DataRowCount).Count(Function(r) CInt(v.GetRowCellValue(r, "CARHARREFNO")) = RefA))
            Odakla(v, "CARHARREFNO", RefFat)
            Dim h = v.FocusedRowHandle
            Assert.Equal("LCH2", v.GetRowCellValue(h, "CARHARCARKOD"))
            Assert.Equal("CARİ FİŞ", v.GetRowCellValue(h, "CARHARTIPI2"))
            Assert.Equal("LCH-F", v.GetRowCellValue(h, "CARFISEVRAKNO1"))
            ' Flag 1 from Satir must display as Borç, and the amount must come back unchanged as
            ' 59.
            Assert.Equal("Borç", v.GetRowCellDisplayText(h, "CARHARGCFLAG"))
            Assert.Equal(59D, CDec(v.GetRowCellValue(h, "CARHARTUTAR")))
        End Using
    End Sub

    <Fact>
    Public Sub Duzenle_FisiAcar()
        Dim RefNo = "", Kod = ""
        ' The answerer receives the voucher form that Düzenle opens, reads its reference and
        ' account, then cancels it through Vazgec.
        Using Frm = Liste(False), Cevap As New Diyalog(CType(Sub(f As Form)
                                                         RefNo = CType(f, FrmCarFis).txtcarfisrefno.Text
                                                         Kod = CType(f, FrmCarFis).txtcarfiscarkod.Text
                                                         Vazgec(f)
                                                     End Sub, Action(Of Form)))
            Odakla(Frm.GridViewCarFisKalemListesi, "CARHARREFNO", RefFat)
            Frm.btnDuzenle.PerformClick()
        End Using
        ' Both values stay empty unless an FrmCarFis opened, so these asserts also prove that the
        ' form was shown.
        Assert.Equal(RefFat.ToString, RefNo)
        Assert.Equal("LCH2", Kod)
    End Sub

    <Fact>
    Public Sub Secici_FisiGeriVerir()
        Using Frm = Liste(True), Cevap As New Diyalog(CType(Sub(f As Form)
                                                        ' This runs while ShowDialog is modal: focusing
                                                        ' RefFat and double-clicking the grid is what closes
                                                        ' the picker with OK.
                                                        Odakla(Frm.GridViewCarFisKalemListesi, "CARHARREFNO", RefFat)
                                                        CiftTikla(Frm.GridControl1)
                                                    End Sub, Action(Of Form)))
            Assert.Equal(DialogResult.OK, Frm.ShowDialog())
            Assert.Equal(RefFat, Frm.Result(0).FisRefNo)
        End Using
    End Sub

    <Fact>
    Public Sub YeniFis_SecilenTipteAcar()
        ' TipSec double-clicks the first voucher type, so the new voucher opens with its account
        ' box empty.
        Using Frm = Liste(False), Cevap As New Diyalog(CType(AddressOf TipSec, Action(Of Form)))
            Frm.btnYeniCariFisi.PerformClick()
            ' The voucher form outlives the list's Using block, so it is disposed here by hand.
            ' Last takes the most recently opened one.
            Dim Fis = AcikFormlar(Of FrmCarFis).Last
            Assert.Equal("", Fis.txtcarfiscarkod.Text)
            Fis.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub SeciliCariyeYeniFis_SatirinCarisiyleAcar()
        Using Frm = Liste(False), Cevap As New Diyalog(CType(AddressOf TipSec, Action(Of Form)))
            Odakla(Frm.GridViewCarFisKalemListesi, "CARHARREFNO", RefFat)
            ' Unlike btnYeniCariFisi, this passes the focused row's account to the new voucher:
            ' LCH2 for RefFat.
            Frm.btnSeciliCariyeYeniFis.PerformClick()
            Dim Fis = AcikFormlar(Of FrmCarFis).Last
            Assert.Equal("LCH2", Fis.txtcarfiscarkod.Text)
            Fis.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub YeniCariKarti_KartiAcar()
        Dim Acilan As Form = Nothing
        Using Frm = Liste(False), Cevap As New Diyalog(CType(Sub(f As Form)
                                                         Acilan = f
                                                         Vazgec(f)
                                                     End Sub, Action(Of Form)))
            Frm.btnYeniCariKarti.PerformClick()
        End Using
        Assert.IsType(Of FrmCariKart)(Acilan)
    End Sub

    <Fact>
    Public Sub DisaVer_ListeyiAktarir()
        ' Cancel answers the export window, and the only recorded text must be its title, which
        ' names the exported list.
        Using Frm = Liste(False), Cevap As New Diyalog(DialogResult.Cancel)
            Frm.btnDisaVer.PerformClick()
            Assert.Equal({"Dışa Aktar - Cari Fiş Kalem Listesi"}, Cevap.Metinler)
        End Using
    End Sub

    <Fact>
    Public Sub EntegreFis_LisansYokkenKapanir()
        Using Frm = Liste(False)
            Odakla(Frm.GridViewCarFisKalemListesi, "CARHARREFNO", RefFat)
            ' With no licence, the click must open no form and the button must end up disabled.
            Dim Onceki = Application.OpenForms.Count
            Frm.btnEntegreFisDuzenle.PerformClick()
            Assert.Equal(Onceki, Application.OpenForms.Count)
            Assert.False(Frm.btnEntegreFisDuzenle.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Kapat_FormuKapatir()
        ' There is no Using here, because closing has to dispose the form itself; IsDisposed
        ' checks that.
        Dim Frm = Liste(False)
        Frm.btnKapat.PerformClick()
        Assert.True(Frm.IsDisposed)
    End Sub
End Class
