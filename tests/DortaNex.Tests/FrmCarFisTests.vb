Imports DevExpress.XtraEditors
Imports ObredexCommon

''' <summary>The account voucher (FrmCarFis) with its type list and record info, as the main window, the lists and the card open it.</summary>
<Collection("Sunucu")>
Public Class FrmCarFisTests
    Private ReadOnly Sunucu As Sunucu
    ''' <summary>
    ''' Standard message texts (AskSave, Saved, AskDelete and the like) that the texts recorded by
    ''' Diyalog are compared with.
    ''' </summary>
    Private Shared ReadOnly Ileti As New Obredex.Editors.Messages("")
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this shared flag makes the
    ''' constructor seed the accounts and voucher types only once per run. Without it, every test
    ''' would insert them again.
    ''' </summary>
    Private Shared Hazir As Boolean
    ' Voucher types of these tests: the counter account on the header, the account per line, posting to accounting.
    Private Const TipKarsi = 71, TipSatir = 72, TipMuh = 73

    Public Sub New(sunucu As Sunucu)
        Me.Sunucu = sunucu
        If Hazir Then Return
        Hazir = True
        ' Each entry is "code|title". CF-1 and CF-10 share a prefix, and all five titles start
        ' with "Cfs"; the list-picking tests rely on both.
        For Each k In {"CF-A|Cfs Alfa", "CF-B|Cfs Beta", "CF-C|Cfs Gama", "CF-1|Cfs Yek", "CF-10|Cfs On"}
            sunucu.Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARCALFLAG) VALUES (@p0, @p1, 1)", k.Split("|"c)(0), k.Split("|"c)(1))
        Next
        ' One statement serves all three types, with CARFTONAY 1, CARFTMODUL 2 and CARFTKARFTNO 0
        ' fixed. The last six values come per type, in this order: accounting group, accounting
        ' type no, then the four CARGENFT columns.
        Dim Tip = "INSERT INTO CARFISTIP (CARFTNO, CARFTKOD, CARFTACIKLAMA, CARFTONAY, CARFTMODUL, CARFTKARFTNO, CARFTMUHGRUP, CARFTMUHFTNO, CARGENFTNO, CARGENFTKARSI, CARGENFTKAYONC, CARGENFTMUH) VALUES (@p0, @p1, @p2, 1, 2, 0, @p3, @p4, @p5, @p6, @p7, @p8)"
        sunucu.Deger(Tip, TipKarsi, "CF-VIRMAN", "Cfs Virman", "", 0, 0, 1, 0, 0)
        sunucu.Deger(Tip, TipSatir, "CF-SATIR", "Cfs Satir Carili", "", 0, 1, 0, 1, 0)
        ' Only this type has an accounting group, CFG. The accounting test fills that group with
        ' ledger codes in CARMUHGRUP.
        sunucu.Deger(Tip, TipMuh, "CF-MUH", "Cfs Muhasebeli", "CFG", 1, 0, 0, 0, 1)
    End Sub

#Region "Helpers"
    ''' <summary>A new voucher of the type, as the main window opens it after the type list.</summary>
    Private Shared Function YeniFis(Optional tip As Integer = 1) As FrmCarFis
        Dim Fis As New FrmCarFis()
        Fis.yenicarifis(tip)
        Fis.Show()
        ' Lets the shown form handle its pending messages, so its load work is done before a test
        ' reads or edits it.
        Application.DoEvents()
        Return Fis
    End Function

    ''' <summary>A stored voucher, as the lists open it.</summary>
    Private Shared Function EskiFis(refNo As Integer) As FrmCarFis
        Dim Fis As New FrmCarFis()
        Fis.EskiCariFis(refNo)
        Fis.Show()
        Application.DoEvents()
        Return Fis
    End Function

    ''' <summary>Types a value into a line's cell through the cell's editor.</summary>
    Private Shared Sub Hucre(fis As FrmCarFis, satir As Integer, alan As String, deger As Object)
        Dim V = fis.GridViewCariFisKalem
        V.FocusedRowHandle = satir
        V.FocusedColumn = V.Columns(alan)
        ' The value is set on the active editor and then posted by closing it, the way typing
        ' does. This makes the form's editor-driven handling, such as account lookup and
        ' debit/credit clearing, run as it would for a user.
        V.ShowEditor()
        Editor(V).EditValue = deger
        V.CloseEditor()
    End Sub

    ''' <summary>A line with a transaction kind and an amount (positive: debit, negative: credit).</summary>
    Private Shared Sub Satir(fis As FrmCarFis, satir As Integer, tutar As Decimal, Optional islem As Integer = 1)
        Hucre(fis, satir, "CARHARISTIPNO", islem)
        ' The sign only picks the column, and the absolute value is typed. For example, 120 goes
        ' to CARHARBORC as 120 and -20 goes to CARHARALACAK as 20; zero lands in CARHARALACAK.
        Hucre(fis, satir, If(tutar > 0, "CARHARBORC", "CARHARALACAK"), Math.Abs(tutar))
    End Sub

    ''' <summary>The account typed into the header and confirmed with Enter.</summary>
    Private Shared Sub Cari(fis As FrmCarFis, kod As String, Optional karsi As Boolean = False)
        ' karsi picks the counter account box, which the counter-account type uses. Enter makes
        ' the box look up the typed text.
        Dim Kutu = If(karsi, fis.txtcarfiscarkarsikod, fis.txtcarfiscarkod)
        Kutu.Text = kod
        Tus(Kutu, Keys.Enter)
    End Sub

    ''' <summary>Saves with yes to every question; returns the texts shown.</summary>
    Private Shared Function Kaydet(fis As FrmCarFis, ParamArray cevaplar() As Object) As List(Of String)
        ' The answerer must exist before the click, because the click runs the whole save
        ' synchronously and its message boxes are answered from inside their modal loops. With no
        ' answers given, every question gets Yes.
        Using D As New Diyalog(cevaplar)
            fis.btnKaydet.PerformClick()
            ' Returning inside Using still disposes the answerer and stops its timer, while the
            ' returned list of texts stays readable.
            Return D.Metinler
        End Using
    End Function

    ''' <summary>A saved voucher of one line on the account; returns its ref no.</summary>
    Private Shared Function KayitliFis(kod As String, tutar As Decimal, Optional tip As Integer = 1) As Integer
        Dim Fis = YeniFis(tip)
        Cari(Fis, kod)
        Satir(Fis, 0, tutar)
        ' Exactly these two texts, the save question and the saved notice, show that the save
        ' passed every check.
        Assert.Equal({Ileti.AskSave, Ileti.Saved}, Kaydet(Fis))
        ' The ref no box holds the stored number only after the save, so it is read before the
        ' form is closed.
        Dim RefNo = CInt(Fis.txtcarfisrefno.Text)
        Kapat(Fis)
        Return RefNo
    End Function

    Private Shared Sub Kapat(f As Form)
        ' Closing may ask about unsaved changes, and Yes lets the close go on. Dispose follows in
        ' any case, so the form is released even if it stayed open.
        Using New Diyalog(DialogResult.Yes)
            f.Close()
        End Using
        f.Dispose()
    End Sub

    Private Shared Function Acik(Of T As Form)() As List(Of T)
        ' Copies the open forms of the type into a list, so closing them later doesn't change the
        ' collection being walked.
        Return Application.OpenForms.OfType(Of T).ToList
    End Function

    Private Shared Function AcikKapat(Of T As Form)() As List(Of T)
        ' Returns the closed forms so a test can still read the fields of a form that a button
        ' opened, as the card and statement checks do.
        Dim Liste = Acik(Of T)()
        For Each f In Liste
            Kapat(f)
        Next
        Return Liste
    End Function

    ''' <summary>A dialog answer that picks the list row whose field holds the value and double-clicks it.</summary>
    Private Shared Function Secen(alan As String, deger As Object) As Action(Of Form)
        Return Sub(f As Form)
                   Try
                       ' Takes the first grid, searched depth-first, whose main view has the
                       ' column. For example, Secen("CARFTNO", 72) then focuses the first row
                       ' whose trimmed cell text is "72" and double-clicks it.
                       Dim Grid = Izgaralar(f).First(Function(g) CType(g.MainView, DevExpress.XtraGrid.Views.Grid.GridView).Columns(alan) IsNot Nothing)
                       Dim V = CType(Grid.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                       V.FocusedRowHandle = Enumerable.Range(0, V.DataRowCount).First(Function(h) V.GetRowCellValue(h, alan).ToString.Trim = deger.ToString)
                       CiftTikla(Grid)
                   Catch ex As InvalidOperationException
                       f.DialogResult = DialogResult.Cancel
                   End Try
               End Sub
    End Function

    Private Shared Function Izgaralar(c As Control) As IEnumerable(Of DevExpress.XtraGrid.GridControl)
        ' Direct child grids come before grids nested deeper, so an outer list is found before a
        ' grid inside a child container.
        Return c.Controls.OfType(Of DevExpress.XtraGrid.GridControl).Concat(c.Controls.Cast(Of Control).SelectMany(Function(a) Izgaralar(a)))
    End Function

    ''' <summary>Presses the first button of a line cell's editor.</summary>
    Private Shared Sub HucreButon(fis As FrmCarFis, satir As Integer, alan As String)
        Dim V = fis.GridViewCariFisKalem
        V.FocusedRowHandle = satir
        V.FocusedColumn = V.Columns(alan)
        V.ShowEditor()
        ' The column's editor must be a ButtonEdit. Buttons are pressed by index, and index 0 is
        ' the first one.
        Dim Ed = CType(Editor(V), ButtonEdit)
        Ed.PerformClick(Ed.Properties.Buttons(0))
        ' HideEditor closes the editor without posting its edit value, so the row keeps what the
        ' button's job put there.
        V.HideEditor()
    End Sub

    Private Function Bakiye(kod As String) As Decimal
        ' Reads the stored balance straight from the account card, independent of what the form
        ' shows.
        Return CDec(Sunucu.Deger("SELECT CARBAKIYE FROM CARKART WHERE CARKOD=@p0", kod))
    End Function

    Private Function Say(tablo As String, kosul As String, ParamArray degerler() As Object) As Integer
        ' Only the values are passed as parameters; the table and the condition are pasted into
        ' the statement text. The condition "1=1" counts the whole table.
        Return CInt(Sunucu.Deger("SELECT COUNT(*) FROM " & tablo & " WHERE " & kosul, degerler))
    End Function

    ''' <summary>All texts shown on a window.</summary>
    Private Shared Function Yazilar(f As Control) As String
        ' Works depth-first: a control's own text comes first, then the texts of each child, all
        ' joined by line feeds. A label nested inside panels is therefore still found.
        Return f.Text & vbLf & String.Join(vbLf, f.Controls.Cast(Of Control).Select(Function(c) Yazilar(c)))
    End Function
#End Region

    <Fact>
    Public Sub AnaMenu_YeniFis_TipListesiAramaVeEnterIleAcilir()
        ' Closes any vouchers already open, so the Single below sees only the voucher this menu
        ' opens.
        AcikKapat(Of FrmCarFis)()
        Dim Ana As New FrmAnaMenu
        Dim Menu = CType(Ana.MainMenuStrip.Items(0), ToolStripMenuItem)
        Dim Gorulen, Bulunan As Integer
        ' The menu item opens the type list as a modal dialog. While it is open, this answer
        ' counts its rows, filters it by typing, and picks the remaining row with Enter.
        Using New Diyalog(CType(Sub(f As Form)
                                     Dim Tip = CType(f, FrmCarFisTipList)
                                     Gorulen = Tip.GridView1.DataRowCount
                                     Tip.txtara.Text = "cf-sat*carili"
                                     Bulunan = Tip.GridView1.DataRowCount
                                     Tus(Tip.GridControl1, Keys.Enter)
                                 End Sub, Action(Of Form)))
            Menu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Yeni Cari Fiş").PerformClick()
        End Using
        ' The list shows every approved type before anything is typed.
        Assert.True(Gorulen >= 4)
        ' Only one seeded type, CF-SATIR "Cfs Satir Carili", passes the typed filter. The title
        ' asserted below confirms it was the one opened.
        Assert.Equal(1, Bulunan)
        Dim Fis = AcikKapat(Of FrmCarFis)().Single
        Assert.Equal("Cari Fiş (CF-SATIR)", Fis.Text)
        ' The per-line account type shows the line account column and hides the header account
        ' box.
        Assert.True(Fis.colCARHARCARKOD.Visible)
        Assert.False(Fis.txtcarfiscarkod.Visible)
        Ana.Dispose()
    End Sub

    <Fact>
    Public Sub Satirlar_CariIslemBorcAlacakSecicilerVeToplamlar()
        ' The currency code goes into the DNMASTER database and the other lookups into the company
        ' database. Each gets a row that the cell buttons below pick.
        Sunucu.Deger("INSERT INTO DNMASTER..DOVIZKOD (DOVKOD, DOVADI) VALUES ('CFD', 'Cfs Dovizi')")
        Sunucu.Deger("INSERT INTO OZELKOD (OZKMODUL, OZKNO, OZKKOD, OZKACIKLAMA) VALUES (2, 9, 'CF-OZ', 'Cfs Ozel')")
        Sunucu.Deger("INSERT INTO MASMER (MASMERKOD, MASMERACIKLAMA) VALUES ('CF-MM', 'Cfs Masraf')")
        Sunucu.Deger("INSERT INTO MUHHESAP (MUHKOD, MUHADI1) VALUES ('CF 100', 'Cfs Kasa'), ('CF 320', 'Cfs Satici')")
        Dim Fis = YeniFis(TipSatir)
        Dim V = Fis.GridViewCariFisKalem
        ' A title's part finds its one account; a part of several opens the account list.
        Hucre(Fis, 0, "CARHARCARKOD", "Cfs Beta")
        Assert.Equal("CF-B", V.GetRowCellValue(0, "CARHARCARKOD"))
        Assert.Equal("Cfs Beta", V.GetRowCellValue(0, "CARHARCARUNVAN"))
        Using D As New Diyalog(Secen("CARKOD", "CF-1"))
            ' "Cfs" is part of all five titles, so the account list opens and the answer picks
            ' CF-1.
            Hucre(Fis, 1, "CARHARCARKOD", "Cfs")
            ' The pick is not searched again (CF-1 is also part of CF-10).
            Assert.Single(D.Metinler)
        End Using
        Assert.Equal("CF-1", V.GetRowCellValue(1, "CARHARCARKOD"))
        Assert.Equal("Cfs Yek", V.GetRowCellValue(1, "CARHARCARUNVAN"))
        ' The cell's button opens the account list too.
        Using D As New Diyalog(Secen("CARKOD", "CF-1"))
            HucreButon(Fis, 2, "CARHARCARKOD")
            Assert.Single(D.Metinler)
        End Using
        Assert.Equal("CF-1|Cfs Yek", V.GetRowCellValue(2, "CARHARCARKOD") & "|" & V.GetRowCellValue(2, "CARHARCARUNVAN"))
        ' One side clears the other.
        Hucre(Fis, 0, "CARHARISTIPNO", 2)
        Hucre(Fis, 0, "CARHARALACAK", 40D)
        Hucre(Fis, 0, "CARHARBORC", 100D)
        Assert.Equal("", V.GetRowCellValue(0, "CARHARALACAK").ToString)
        Hucre(Fis, 1, "CARHARISTIPNO", 1)
        Hucre(Fis, 1, "CARHARALACAK", 30D)
        ' A foreign amount of 3 on the credit line shows up in the foreign sub-total row as 3,0000
        ' credit.
        Hucre(Fis, 1, "CARHARDOVTUTAR", 3D)
        Hucre(Fis, 1, "CARHARVADETAR", #3/1/2027#)
        ' The answers are used in order, one for each list opened by the four button presses
        ' below.
        Using New Diyalog(Secen("DOVKOD", "CFD"), Secen("OZKKOD", "CF-OZ"), Secen("MASMERKOD", "CF-MM"), Secen("MUHKOD", "CF 320"))
            HucreButon(Fis, 1, "CARHARDOVKOD")
            HucreButon(Fis, 1, "CARHAROZKOD")
            HucreButon(Fis, 1, "CARHARMASMER")
            HucreButon(Fis, 1, "CARHARMUHKOD")
        End Using
        ' A typed ledger code is taken as it is stored; an unknown one opens the ledger list.
        Hucre(Fis, 0, "CARHARMUHKOD", "cf 100")
        Assert.Equal("CF 100", V.GetRowCellValue(0, "CARHARMUHKOD"))
        Assert.Equal({"CFD", "CF-OZ", "CF-MM", "CF 320"}, {"CARHARDOVKOD", "CARHAROZKOD", "CARHARMASMER", "CARHARMUHKOD"}.Select(Function(a) V.GetRowCellValue(1, a).ToString))
        Dim T = Fis.GridViewCariAltToplam
        ' Sub-totals are read as formatted text with a comma decimal separator. The TL row sums
        ' the debit of 100 from row 0 and the credit of 30 from row 1.
        Assert.Equal({"TL", "100,00", "30,00"}, {"DOVKOD", "BORC", "ALACAK"}.Select(Function(a) T.GetRowCellValue(0, a).ToString))
        Assert.Equal({"Döviz", "0,0000", "3,0000"}, {"DOVKOD", "BORC", "ALACAK"}.Select(Function(a) T.GetRowCellValue(1, a).ToString))
        Assert.Equal({Ileti.AskSave, Ileti.Saved}, Kaydet(Fis))
        Dim RefNo = CInt(Fis.txtcarfisrefno.Text)
        Assert.Equal("2027-03-01", CDate(Sunucu.Deger("SELECT CARHARVADETAR FROM CARHAR WHERE CARHARREFNO=@p0 AND CARHARCARKOD='CF-1'", RefNo)).ToString("yyyy-MM-dd"))
        ' The credit line is stored with CARHARGCFLAG 2 and keeps all four picked codes.
        Assert.Equal("CFD|CF-OZ|CF-MM|CF 320|2", Sunucu.Deger("SELECT CARHARDOVKOD+'|'+CARHAROZKOD+'|'+CARHARMASMER+'|'+CARHARMUHKOD+'|'+CARHARGCFLAG FROM CARHAR WHERE CARHARREFNO=@p0 AND CARHARCARKOD='CF-1'", RefNo))
        ' With two accounts on the lines, the header keeps none.
        Assert.Equal("", Fis.txtcarfiscarkod.Text)
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub BaslikCarisi_KodlaVeyaListedenBulunur_BakiyePaneliDolar()
        Dim Fis = YeniFis()
        ' An exact code fills the title directly, without a list.
        Cari(Fis, "CF-C")
        Assert.Equal("Cfs Gama", Fis.txtcarfiscarunvan.Text)
        Using D As New Diyalog(Secen("CARKOD", "CF-A"))
            Cari(Fis, "Cfs")
            Assert.Single(D.Metinler)
        End Using
        Assert.Equal("CF-A", Fis.txtcarfiscarkod.Text)
        Assert.Equal("Cfs Alfa", Fis.txtcarfiscarunvan.Text)
        ' Clearing the code also clears the title.
        Fis.txtcarfiscarkod.Text = ""
        Assert.Equal("", Fis.txtcarfiscarunvan.Text)
        Using New Diyalog(Secen("CARKOD", "CF-B"))
            Fis.txtcarfiscarkod.PerformClick(Fis.txtcarfiscarkod.Properties.Buttons(0))
        End Using
        Assert.Equal("CF-B", Fis.txtcarfiscarkod.Text)
        Satir(Fis, 0, 75D)
        Kaydet(Fis)
        ' After the save, the first row of the balance panel equals the stored CARBAKIYE of CF-B.
        Assert.Equal(Bakiye("CF-B"), CDec(Fis.UserCariBakiye1.GridViewCariBakiye.GetRowCellValue(0, "BAKIYE")))
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub Kaydet_SatirlarCarharaBakiyeyeNumaraVeBosAlanlaraYazilir()
        ' Balance before the save. The checks below compare differences, so balances left by other
        ' tests don't matter.
        Dim Once = Bakiye("CF-C")
        Dim Fis = YeniFis()
        ' The date typed over the box's date through its mask, as after a click at the box's left.
        Fis.txtcarfistar.Focus()
        Yaz(Fis.txtcarfistar, "11.12.2026")
        Cari(Fis, "CF-C")
        Satir(Fis, 0, 120D)
        ' Debit 120 with kind 1 and credit 20 with kind 4 change CF-C's balance by 120 - 20 = 100.
        Satir(Fis, 1, -20D, 4)
        Hucre(Fis, 1, "CARHAREVRAKNO", "DEKONT-9")
        Hucre(Fis, 1, "CARHARACIKLAMA", "Havale")
        Assert.Equal({Ileti.AskSave, Ileti.Saved}, Kaydet(Fis))
        Dim RefNo = CInt(Fis.txtcarfisrefno.Text)
        Assert.Equal("2026-12-11|2026-12-11", CDate(Sunucu.Deger("SELECT CARFISTAR FROM CARFIS WHERE CARFISREFNO=@p0", RefNo)).ToString("yyyy-MM-dd") & "|" &
                     CDate(Sunucu.Deger("SELECT MIN(CARHARTAR) FROM CARHAR WHERE CARHARREFNO=@p0", RefNo)).ToString("yyyy-MM-dd"))
        Dim EvrakNo = Fis.txtcarfisevrakno1.Text
        ' An empty document number gets a six-digit number on save.
        Assert.Matches("^\d{6}$", EvrakNo)
        Assert.Equal("Cari Fiş (CARİ FİŞ)(" & RefNo & ")", Fis.Text)
        Assert.True(Fis.btnSil.Enabled And Fis.btnYazdir.Enabled And Fis.btnSonraki.Enabled)
        Assert.Equal(2, Say("CARHAR", "CARHARREFNO=@p0 AND CARHARCARKOD='CF-C'", RefNo))
        ' The first voucher line had no description, so the save wrote one built from the document
        ' number.
        Assert.Equal(EvrakNo & " NO LU EVRAK.İLE", Sunucu.Deger("SELECT CARHARACIKLAMA FROM CARHAR WHERE CARHARREFNO=@p0 AND CARHARSIRANO=1", RefNo))
        Assert.Equal("DEKONT-9|Havale|2|4", Sunucu.Deger("SELECT CARHAREVRAKNO+'|'+CARHARACIKLAMA+'|'+CARHARGCFLAG+'|'+CAST(CARHARISTIPNO AS varchar) FROM CARHAR WHERE CARHARREFNO=@p0 AND CARHARSIRANO=2", RefNo))
        Assert.Equal(Once + 100D, Bakiye("CF-C"))
        ' Empty line numbers and descriptions are written back on the screen too.
        Assert.Equal(EvrakNo, Fis.GridViewCariFisKalem.GetRowCellValue(0, "CARHAREVRAKNO"))
        Assert.Equal("Havale", Fis.GridViewCariFisKalem.GetRowCellValue(1, "CARHARACIKLAMA"))
        ' The next voucher of the type gets the next number; an edit keeps its number and replaces the lines.
        Dim Sonraki = KayitliFis("CF-C", 1D)
        Assert.Equal((CInt(EvrakNo) + 1).ToString("000000"), Sunucu.Deger("SELECT CARFISEVRAKNO1 FROM CARFIS WHERE CARFISREFNO=@p0", Sonraki))
        ' Raising the first line from 120 to 220 adds 100 more. With the 1 from the second
        ' voucher, the balance becomes Once + 100 + 100 + 1 = Once + 201.
        Hucre(Fis, 0, "CARHARBORC", 220D)
        Kaydet(Fis)
        Assert.Equal(RefNo.ToString, Fis.txtcarfisrefno.Text)
        Assert.Equal(Once + 201D, Bakiye("CF-C"))
        ' There are still two lines after the edit, so the old lines were replaced rather than
        ' added to.
        Assert.Equal(2, Say("CARHAR", "CARHARREFNO=@p0", RefNo))
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub KaydetYeni_TipSecilirBosFisAcilir()
        Dim Fis = YeniFis()
        Cari(Fis, "CF-A")
        Satir(Fis, 0, 10D)
        ' Yes answers the save question and OK answers the saved notice. Then the type list opens,
        ' where TipSatir is picked.
        Using D As New Diyalog(DialogResult.Yes, DialogResult.OK, Secen("CARFTNO", TipSatir))
            Fis.btnKaydetYeni.PerformClick()
            Assert.Equal({Ileti.AskSave, Ileti.Saved, "Cari Fiş Tip Listesi"}, D.Metinler)
        End Using
        Assert.Equal("Cari Fiş (CF-SATIR)", Fis.Text)
        ' A ref no of 0 and an empty first line mark the new, unsaved voucher of the picked type.
        Assert.Equal("0", Fis.txtcarfisrefno.Text)
        Assert.Equal("", Fis.GridViewCariFisKalem.GetRowCellValue(0, "CARHARBORC").ToString)
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub Kaydet_IslemTutarVeCariKontrolleri()
        Dim Fis = YeniFis()
        ' Voucher count before the attempts; no refused or declined save may add a voucher.
        Dim Sayi = Say("CARFIS", "1=1")
        Hucre(Fis, 0, "CARHARBORC", 5D)
        ' Checks run one at a time and stop at the first failure, each shown alone. The first is
        ' the transaction kind of a line that has an amount.
        Assert.Equal({"Lütfen İşlem Cinsi Seçiniz ..."}, Kaydet(Fis))
        Hucre(Fis, 0, "CARHARISTIPNO", 1)
        ' The second line now has a kind but no amount, so the amount check fails and the focus
        ' moves to that line.
        Hucre(Fis, 1, "CARHARISTIPNO", 1)
        Assert.Equal({"Lütfen Tutar Girişi Yapınız ..."}, Kaydet(Fis))
        Assert.Equal(1, Fis.GridViewCariFisKalem.FocusedRowHandle)
        ' Clearing the kind again takes the second line out of the checks.
        Hucre(Fis, 1, "CARHARISTIPNO", Nothing)
        Assert.Equal({"Lütfen Cari Seçimi Yapınız ..."}, Kaydet(Fis))
        ' The code is typed without Enter, so no lookup runs; the save itself finds the code
        ' unknown.
        Fis.txtcarfiscarkod.Text = "CF-YOK"
        Assert.Equal({"Belirtmiş Olduğunuz Cari Listede Bulunamadı (CF-YOK) ..."}, Kaydet(Fis))
        Cari(Fis, "CF-A")
        ' No to the save question stops the save after every check has passed.
        Assert.Equal({Ileti.AskSave}, Kaydet(Fis, DialogResult.No))
        Assert.Equal(Sayi, Say("CARFIS", "1=1"))
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub Kaydet_ZorunluAlanlarVeKapaliDonem()
        Dim Ayar = "INSERT INTO PARAMETRE (PARMODUL, PARADI, PARDEGER) VALUES (2, @p0, @p1)"
        ' The settings are removed in Finally, so the rest of the collection runs without them.
        Try
            Sunucu.Deger(Ayar, "GFisOzelKodZorunlu2", "1")
            Sunucu.Deger(Ayar, "GFisAciklamaZorunlu3", "1")
            ' The period is closed up to today, so a voucher dated today is refused and one dated
            ' tomorrow gets past this check.
            Sunucu.Deger(Ayar, "DonemKapanisTarihi", Today.ToString("yyyyMMdd"))
            Dim Fis = YeniFis()
            Cari(Fis, "CF-A")
            Satir(Fis, 0, 10D)
            Assert.Equal({Today.ToString("dd.MM.yyyy") & " Tarihine Kadar Olan Dönem Kapatılmıştır ..." & vbCrLf & "Bu Tarihe Kayıt Yapılamaz ..."}, Kaydet(Fis))
            Fis.txtcarfistar.EditValue = Today.AddDays(1)
            ' The special code message uses the label's trimmed text as the field name.
            Assert.Equal({"Lütfen " & Fis.lblOzkod2.Text.Trim & " Giriniz ..."}, Kaydet(Fis))
            Fis.txtcarfisozkod2.Text = "OZ2"
            Assert.Equal({"Lütfen Açıklama 3 Giriniz ..."}, Kaydet(Fis))
            ' The failed description check also switches to the tab that holds the field.
            Assert.Same(Fis.tabEkBilgiler, Fis.XtraTabControl1.SelectedTabPage)
            Fis.txtcarfisaciklama3.Text = "Zorunlu"
            Assert.Equal({Ileti.AskSave, Ileti.Saved}, Kaydet(Fis))
            Assert.Equal("OZ2|Zorunlu", Sunucu.Deger("SELECT CARFISOZKOD2+'|'+CARFISACIKLAMA3 FROM CARFIS WHERE CARFISREFNO=@p0", CInt(Fis.txtcarfisrefno.Text)))
            Kapat(Fis)
        Finally
            Sunucu.Deger("DELETE FROM PARAMETRE WHERE PARMODUL=2 AND PARADI IN ('GFisOzelKodZorunlu2', 'GFisAciklamaZorunlu3', 'DonemKapanisTarihi')")
        End Try
    End Sub

    <Fact>
    Public Sub Kaydet_YeniFisEklemeYetkisiyleKaydedilir()
        ' Removes right 14 of module 2 for user code 1; Finally puts it back.
        Sunucu.Deger("DELETE FROM DNMASTER..TYETKI WHERE YETKIKOD='1' AND YETKIMODUL=2 AND YETKINO=14")
        Try
            Dim Fis = YeniFis()
            Cari(Fis, "CF-A")
            Satir(Fis, 0, 10D)
            Assert.Equal({Ileti.AskSave, Ileti.Saved}, Kaydet(Fis))
            ' Changing the saved voucher needs the edit right.
            Assert.Equal({"Bu İşlem İçin Yetkiniz Bulunmamaktadır ..."}, Kaydet(Fis))
            Kapat(Fis)
        Finally
            Sunucu.Deger("INSERT INTO DNMASTER..TYETKI (YETKIKOD, YETKIMODUL, YETKINO) VALUES ('1', 2, 14)")
        End Try
    End Sub

    <Fact>
    Public Sub Kaydet_MuhasebeyeGidenTip_KodlarVeEDefterDenetlenir()
        Sunucu.Deger("INSERT INTO MUHHESAP (MUHKOD, MUHADI1) VALUES ('CF 120', 'Cfs Alicilar'), ('CF 600', 'Cfs Satis'), ('CF 610', 'Cfs Iade')")
        ' CF-C has no ledger code, so the first save is refused; CF-B gets CF 120.
        Sunucu.Deger("UPDATE CARKART SET CARMUHKODU='CF 120' WHERE CARKOD='CF-B'")
        ' For group CFG and transaction 1, return flag 0 maps to CF 600 and flag 1 maps to CF 610.
        Sunucu.Deger("INSERT INTO CARMUHGRUP (CMGGRUPKOD, CMGISLEMNO, CMGCSKENDIFLAG, CMGIADEFLAG, CMGMUHKOD) VALUES ('CFG', 1, 0, 0, 'CF 600'), ('CFG', 1, 0, 1, 'CF 610')")
        Dim Fis = YeniFis(TipMuh)
        Cari(Fis, "CF-C")
        Satir(Fis, 0, 10D)
        Assert.Equal({"Cari Kart Koduna Ait Muhasebe Kodu Belirtilmemiş ..."}, Kaydet(Fis))
        Cari(Fis, "CF-B")
        ' A line marked as a return takes the group's return ledger code.
        Fis.colCARHARIADEFLAG.Visible = True
        Hucre(Fis, 0, "CARHARIADEFLAG2", True)
        ' Marks the current month as sent, so a voucher dated today falls in it and is refused.
        Sunucu.Deger("INSERT INTO EDEFISLEMTAKIP (EDEFDONEM, EDEFAY) VALUES (@p0, @p1)", Today.Year, Today.Month)
        Try
            Assert.Equal({"E-Defter Gönderilmiş Döneme Kayıt Yapılamaz ..."}, Kaydet(Fis))
        Finally
            ' The row is removed in Finally, so a failed check doesn't leave the month blocked.
            Sunucu.Deger("DELETE FROM EDEFISLEMTAKIP")
        End Try
        Assert.Equal({Ileti.AskSave, Ileti.Saved}, Kaydet(Fis))
        ' The return line took the group's return code, CF 610, both on the screen and in CARHAR.
        Assert.Equal("CF 610", Fis.GridViewCariFisKalem.GetRowCellValue(0, "CARHARMUHKOD"))
        Assert.Equal("CF 610|1", Sunucu.Deger("SELECT CARHARMUHKOD+'|'+CAST(CARHARIADEFLAG AS varchar) FROM CARHAR WHERE CARHARREFNO=@p0", CInt(Fis.txtcarfisrefno.Text)))
        Kapat(Fis)
    End Sub

    ''' <summary>The start's second type (2): each line keeps its own account; the accounting group asked on save fills the lines' ledger codes.</summary>
    <Fact>
    Public Sub Kaydet_SatirCariliMuhasebeliBaslangicTipi_GrupSorulurSatirlarKendiCarisiyle()
        For Each k In {"CF-Y1", "CF-Y2"}
            ' Both accounts get the same two codes, 120 01 and 320 01. The ledger codes asserted
            ' below, 100 01 and 102 01, are neither of these, so they come through the picked
            ' group YURTICI, which must already exist.
            Sunucu.Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARCALFLAG, CARMUHKODU, CAREKCHAR1) VALUES (@p0, @p0, 1, '120 01', '320 01')", k)
        Next
        Dim Fis = YeniFis(2)
        Hucre(Fis, 0, "CARHARCARKOD", "CF-Y1")
        Hucre(Fis, 1, "CARHARCARKOD", "CF-Y2")
        Satir(Fis, 0, -100D)
        Satir(Fis, 1, -250D, 4)
        ' The group list opens before the save question, and the answer picks YURTICI.
        Assert.Equal({"Cari Muhasebe Grup Listesi", Ileti.AskSave, Ileti.Saved}, Kaydet(Fis, Secen("CMGGRUPKOD", "YURTICI")))
        For Each s In {"1|CF-Y1|100 01", "2|CF-Y2|102 01"}
            ' The first character of each expected string is the line number, which works while
            ' both line numbers are single digits.
            Assert.Equal(s, Sunucu.Deger("SELECT CAST(CARHARSIRANO AS varchar)+'|'+CARHARCARKOD+'|'+CARHARMUHKOD FROM CARHAR WHERE CARHARREFNO=@p0 AND CARHARSIRANO=@p1", CInt(Fis.txtcarfisrefno.Text), CInt(s.Substring(0, 1))))
        Next
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub Kaydet_KarsiCariliTip_KarsiFisYazilirKarsiKayitKaydedilmez()
        Dim OnceA = Bakiye("CF-A"), OnceB = Bakiye("CF-B")
        Dim Fis = YeniFis(TipKarsi)
        Cari(Fis, "CF-A")
        ' True puts CF-B in the counter account box.
        Cari(Fis, "CF-B", True)
        Assert.Equal("Cfs Beta", Fis.txtcarfiscarkarsiunvan.Text)
        Satir(Fis, 0, 60D)
        Assert.Equal({Ileti.AskSave, Ileti.Saved}, Kaydet(Fis))
        Dim RefNo = CInt(Fis.txtcarfisrefno.Text)
        ' The save also wrote a counter voucher, and its ref no appears in this box.
        Dim KarRefNo = CInt(Fis.txtcarfiskarrefno.Text)
        Assert.NotEqual(0, KarRefNo)
        ' The counter voucher holds CF-B as a credit of 60 with flag 2, so CF-A goes up by 60 and
        ' CF-B goes down by 60.
        Assert.Equal("CF-B|2|60", Sunucu.Deger("SELECT CARHARCARKOD+'|'+CARHARGCFLAG+'|'+CAST(CAST(CARHARTUTAR AS int) AS varchar) FROM CARHAR WHERE CARHARREFNO=@p0", KarRefNo))
        Assert.Equal(OnceA + 60D, Bakiye("CF-A"))
        Assert.Equal(OnceB - 60D, Bakiye("CF-B"))
        Kapat(Fis)
        ' The counter record opens with its main voucher's number and is saved only through the main voucher.
        Fis = EskiFis(KarRefNo)
        ' Opened by its own ref no, the counter record shows its main voucher's ref no under this
        ' label.
        Assert.Equal("Karşı Ref. No", Fis.lblKarsiRefTxt.Text)
        Assert.Equal(RefNo.ToString, Fis.txtcarfiskarrefno.Text)
        Assert.Equal({"Virman Fişinin Karşı Kaydı Kayıt Edilemez ..." & vbCrLf & "Ana Virman Fişine Giriniz ..."}, Kaydet(Fis))
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub Liste_FisAcar_IlkOncekiSonrakiSonTipIcindeGezer()
        ' Three saved vouchers of one type, in ascending ref no order, to move between.
        Dim R1 = KayitliFis("CF-A", 11D, TipKarsi)
        Dim R2 = KayitliFis("CF-A", 12D, TipKarsi)
        Dim R3 = KayitliFis("CF-A", 13D, TipKarsi)
        Dim Fis = YeniFis()
        ' The list opens as a dialog, and the answer picks the row of R2.
        Using New Diyalog(Secen("CARFISREFNO", R2))
            Fis.btnListe.PerformClick()
        End Using
        Assert.Equal(R2.ToString, Fis.txtcarfisrefno.Text)
        Assert.Equal("Cari Fiş (CF-VIRMAN)(" & R2 & ")", Fis.Text)
        Assert.Equal(12D, CDec(Fis.GridViewCariFisKalem.GetRowCellValue(0, "CARHARBORC")))
        Fis.btnSonraki.PerformClick()
        Assert.Equal(R3.ToString, Fis.txtcarfisrefno.Text)
        Fis.btnOnceki.PerformClick()
        Fis.btnOnceki.PerformClick()
        Assert.Equal(R1.ToString, Fis.txtcarfisrefno.Text)
        ' With no answers, the not-found notice gets the default Yes and the voucher stays on R1.
        Using D As New Diyalog()
            Fis.btnOnceki.PerformClick()
            Assert.Equal({"Kayıt Bulunamadı ..."}, D.Metinler)
        End Using
        Fis.btnSon.PerformClick()
        Assert.Equal(R3.ToString, Fis.txtcarfisrefno.Text)
        Fis.btnIlk.PerformClick()
        Assert.Equal(R1.ToString, Fis.txtcarfisrefno.Text)
        ' Unsaved changes are asked about first.
        Fis.txtcarfisaciklama1.Text = "degisti"
        Using D As New Diyalog(DialogResult.No)
            Fis.btnSon.PerformClick()
            Assert.Equal({Ileti.AskAdd}, D.Metinler)
        End Using
        Assert.Equal(R1.ToString, Fis.txtcarfisrefno.Text)
        ' New first asks for the type and then about the unsaved change; No keeps R1.
        Using D As New Diyalog(Secen("CARFTNO", TipSatir), DialogResult.No)
            Fis.btnYeni.PerformClick()
            Assert.Equal({"Cari Fiş Tip Listesi", Ileti.AskAdd}, D.Metinler)
        End Using
        Assert.Equal(R1.ToString, Fis.txtcarfisrefno.Text)
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub Sil_IkiSoruylaSilerAyniTipteYeniFisAcar()
        ' No other voucher in this class uses CF-10, so its balance equals this voucher's 50.
        Dim RefNo = KayitliFis("CF-10", 50D, TipSatir)
        Assert.Equal(50D, Bakiye("CF-10"))
        Dim Fis = EskiFis(RefNo)
        Using D As New Diyalog(DialogResult.No)
            Fis.btnSil.PerformClick()
            Assert.Equal({Ileti.AskDelete}, D.Metinler)
        End Using
        ' Yes answers the delete question, and Yes to the follow-up question stops the delete, so
        ' the voucher is still stored.
        Using D As New Diyalog(DialogResult.Yes, DialogResult.Yes)
            Fis.btnSil.PerformClick()
            Assert.Equal({Ileti.AskDelete, "İşlemi Kesmek İster Misiniz ..."}, D.Metinler)
        End Using
        Assert.Equal(1, Say("CARFIS", "CARFISREFNO=@p0", RefNo))
        ' The answers are Yes, then No to the stop question, then OK to the deleted notice. After
        ' that, the voucher, its lines and its balance effect are gone.
        Using D As New Diyalog(DialogResult.Yes, DialogResult.No, DialogResult.OK)
            Fis.btnSil.PerformClick()
            Assert.Equal({Ileti.AskDelete, "İşlemi Kesmek İster Misiniz ...", Ileti.Deleted}, D.Metinler)
        End Using
        Assert.Equal(0, Say("CARFIS", "CARFISREFNO=@p0", RefNo))
        Assert.Equal(0, Say("CARHAR", "CARHARREFNO=@p0", RefNo))
        Assert.Equal(0D, Bakiye("CF-10"))
        ' After a delete, a new blank voucher of the same type is shown.
        Assert.Equal("Cari Fiş (CF-SATIR)", Fis.Text)
        Assert.Equal("0", Fis.txtcarfisrefno.Text)
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub Yazdir_VeKayitBilgisi()
        Dim RefNo = KayitliFis("CF-A", 7D)
        Dim Fis = EskiFis(RefNo)
        Dim Metin = ""
        ' Reads every text of the print dialog and then cancels it; the record number must be
        ' among those texts.
        Using New Diyalog(CType(Sub(f As Form)
                                     Metin = Yazilar(f)
                                     f.DialogResult = DialogResult.Cancel
                                 End Sub, Action(Of Form)))
            Fis.btnYazdir.PerformClick()
        End Using
        Assert.Contains("Kayıt: " & RefNo, Metin)
        ' Sets the last-updating user code in this voucher's log row, so the record info must show
        ' 7 as updater next to 1 as creator.
        Sunucu.Deger("UPDATE SIRKETLOG SET SIRLOGSONKULKOD=7 WHERE SIRLOGMODUL=2 AND SIRLOGKYTREFNO=@p0", RefNo)
        Fis.btnKayitBilgisi.PerformClick()
        Dim Bilgi = Acik(Of FrmKayitBilgi)().Single
        ' Lets the info form bind its data before its data context is read.
        Application.DoEvents()
        Dim Veri = CType(Bilgi.HtmlContentControl1.DataContext, List(Of FrmKayitBilgi.KayitBilgisi)).Single
        Assert.Equal("1", Veri.Ekleyen)
        Assert.Equal("7", Veri.Guncelleyen)
        Kapat(Bilgi)
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub DetayMenu_YeniKartCariVeKarsiCariKartVeEkstreleri()
        ' Closes any cards and statements already open, so each Single below sees only the form
        ' the click opened.
        AcikKapat(Of FrmCariKart)()
        AcikKapat(Of FrmRprCarEkstre)()
        Dim Fis = YeniFis(TipKarsi)
        Cari(Fis, "CF-A")
        Cari(Fis, "CF-B", True)
        ' Opening the sub-menu updates which of its items are enabled.
        Fis.BarSubItem1.PerformClick()
        Assert.True(Fis.btnSeciliCari.Enabled And Fis.btnSeciliKarsiMusteriBilgileri.Enabled And Fis.btnSeciliMusteriHesapEkstresi.Enabled And Fis.btnSeciliKarMusteriHesapEkstresi.Enabled)
        Fis.btnYeniCari.PerformClick()
        ' The new-card item opens an empty card. The next two items open the cards of the account
        ' and the counter account.
        Assert.Equal("", AcikKapat(Of FrmCariKart)().Single.txtsatkod.Text)
        Fis.btnSeciliCari.PerformClick()
        Assert.Equal("CF-A", AcikKapat(Of FrmCariKart)().Single.txtsatkod.Text)
        Fis.btnSeciliKarsiMusteriBilgileri.PerformClick()
        Assert.Equal("CF-B", AcikKapat(Of FrmCariKart)().Single.txtsatkod.Text)
        Fis.btnSeciliMusteriHesapEkstresi.PerformClick()
        Assert.Equal("CF-A", AcikKapat(Of FrmRprCarEkstre)().Single.txtCarKod.Text)
        Fis.btnSeciliKarMusteriHesapEkstresi.PerformClick()
        Assert.Equal("CF-B", AcikKapat(Of FrmRprCarEkstre)().Single.txtCarKod.Text)
        ' An unknown account leaves its items off.
        Fis.txtcarfiscarkarsikod.Text = "CF-YOK"
        Fis.BarSubItem1.PerformClick()
        Assert.False(Fis.btnSeciliKarsiMusteriBilgileri.Enabled Or Fis.btnSeciliKarMusteriHesapEkstresi.Enabled)
        ' A voucher not yet saved has no record info.
        Assert.False(Fis.btnKayitBilgisi.Enabled)
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub DovizEvrakNoAktarimiVeCtrlBBakiye()
        Dim Fis = YeniFis(TipSatir)
        Dim V = Fis.GridViewCariFisKalem
        Hucre(Fis, 0, "CARHARCARKOD", "CF-A")
        Hucre(Fis, 1, "CARHARCARKOD", "CF-C")
        Hucre(Fis, 0, "CARHARISTIPNO", 1)
        Hucre(Fis, 1, "CARHARISTIPNO", 1)
        Using D As New Diyalog()
            ' The second button of the currency box copies the code to the lines. With no code
            ' set, it only shows this notice.
            Fis.txtcarfisdovkod.PerformClick(Fis.txtcarfisdovkod.Properties.Buttons(1))
            Assert.Equal({"Lütfen Döviz Kodu Girişi Sağlayınız ..."}, D.Metinler)
        End Using
        Fis.txtcarfisdovkod.Text = "USD"
        Fis.txtcarfisdovkur.EditValue = 35.5D
        Fis.txtcarfisevrakno1.Text = "EV-77"
        ' Each copy asks first, and three Yes answers copy the code, the rate and the document
        ' number to the lines.
        Using D As New Diyalog(DialogResult.Yes, DialogResult.Yes, DialogResult.Yes)
            Fis.txtcarfisdovkod.PerformClick(Fis.txtcarfisdovkod.Properties.Buttons(1))
            Fis.txtcarfisdovkur.PerformClick(Fis.txtcarfisdovkur.Properties.Buttons(1))
            Fis.txtcarfisevrakno1.PerformClick(Fis.txtcarfisevrakno1.Properties.Buttons(0))
            Assert.Equal({"Tüm Döviz Kodlarını Değiştirmek İstediğinizden Emin misiniz ...", "Tüm Döviz Kurlarını Değiştirmek İstediğinizden Emin misiniz ...", "Tüm Kalemlerin Evrak Numaraları Değiştirilecek Emin misiniz ..."}, D.Metinler)
        End Using
        For i = 0 To 1
            ' Rows 0 and 1 have data and get the values. The rate is formatted with the invariant
            ' culture so it matches 35.5.
            Assert.Equal("USD|35.5|EV-77", V.GetRowCellValue(i, "CARHARDOVKOD") & "|" & CDec(V.GetRowCellValue(i, "CARHARDOVKUR")).ToString(Globalization.CultureInfo.InvariantCulture) & "|" & V.GetRowCellValue(i, "CARHAREVRAKNO"))
        Next
        ' The empty third row is left out of the copy.
        Assert.Equal("", V.GetRowCellValue(2, "CARHARDOVKOD").ToString)
        ' Ctrl+B: a debit balance goes in as credit, a credit balance as debit.
        Sunucu.Deger("UPDATE CARKART SET CARBAKIYE=@p1 WHERE CARKOD=@p0", "CF-A", 80D)
        Sunucu.Deger("UPDATE CARKART SET CARBAKIYE=@p1 WHERE CARKOD=@p0", "CF-C", -250D)
        V.FocusedRowHandle = 0
        ' Ctrl+B puts the focused line's account balance on the opposite side and leaves the other
        ' cell empty. CF-A's 80 becomes a credit of 80, and CF-C's -250 becomes a debit of 250.
        Tus(Fis.GridControl1, Keys.Control Or Keys.B)
        V.FocusedRowHandle = 1
        Tus(Fis.GridControl1, Keys.Control Or Keys.B)
        Assert.Equal("|80", V.GetRowCellValue(0, "CARHARBORC").ToString & "|" & CDec(V.GetRowCellValue(0, "CARHARALACAK")).ToString("0.##"))
        Assert.Equal("250|", CDec(V.GetRowCellValue(1, "CARHARBORC")).ToString("0.##") & "|" & V.GetRowCellValue(1, "CARHARALACAK").ToString)
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub IzgaraAraclari()
        Dim Fis = YeniFis(TipSatir)
        Dim V = Fis.GridViewCariFisKalem
        ' Reads the descriptions of the first three rows; an empty row reads as an empty string.
        Dim Satirlar = Function() Enumerable.Range(0, 3).Select(Function(i) V.GetRowCellValue(i, "CARHARACIKLAMA").ToString).ToArray
        Hucre(Fis, 0, "CARHARACIKLAMA", "A")
        Hucre(Fis, 1, "CARHARACIKLAMA", "B")
        Dim Sayi = V.DataRowCount
        V.FocusedRowHandle = 1
        ' Inserts an empty row at the focused position, which moves B down.
        Fis.btnSatirEkle.PerformClick()
        Assert.Equal({"A", "", "B"}, Satirlar())
        Assert.Equal(Sayi + 1, V.DataRowCount)
        V.FocusedRowHandle = 1
        Fis.btnSatirSil.PerformClick()
        Assert.Equal({"A", "B", ""}, Satirlar())
        V.FocusedRowHandle = 0
        ' Copying row 0 inserts the copy directly below it.
        Fis.btnKopyala.PerformClick()
        Assert.Equal({"A", "A", "B"}, Satirlar())
        V.FocusedRowHandle = 2
        ' Up swaps the focused row with the one above it, and Down swaps them back.
        Fis.btnYukari.PerformClick()
        Assert.Equal({"A", "B", "A"}, Satirlar())
        Fis.btnAsagi.PerformClick()
        Assert.Equal({"A", "A", "B"}, Satirlar())
        Fis.btnOtoGenislik.PerformClick()
        Fis.btnKolonSecimi.PerformClick()
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) f.Text = "Kolonlar")
        Fis.btnDisaVer.PerformClick()
        Assert.Equal("Dışa Aktar - Cari Fiş Listesi", AcikKapat(Of ObredexForms.FrmExport)().Single.Text)
        Dim Dosya = IO.Path.Combine(IO.Path.GetTempPath(), "cfis-" & Guid.NewGuid.ToString("N") & ".xls")
        ' An Excel 2003 XML workbook: a header row naming the columns by caption and by field
        ' name, followed by one data row.
        IO.File.WriteAllText(Dosya, "<?xml version=""1.0""?><Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""><Worksheet ss:Name=""S""><Table>" &
                             "<Row><Cell><Data ss:Type=""String"">Açıklama</Data></Cell><Cell><Data ss:Type=""String"">CARHARBORC</Data></Cell></Row>" &
                             "<Row><Cell><Data ss:Type=""String"">Disaridan</Data></Cell><Cell><Data ss:Type=""Number"">42</Data></Cell></Row></Table></Worksheet></Workbook>")
        Fis.btnDisardanAl.PerformClick()
        Dim Al = Acik(Of ObredexForms.FrmImports)().Single
        ' Al returns the number of rows it took in, and the row is appended at the end of the
        ' grid.
        Assert.Equal(1, Al.Al(Dosya))
        Kapat(Al)
        Assert.Equal("Disaridan|42", V.GetRowCellValue(V.DataRowCount - 1, "CARHARACIKLAMA") & "|" & CDec(V.GetRowCellValue(V.DataRowCount - 1, "CARHARBORC")).ToString("0"))
        Kapat(Fis)
    End Sub

    <Fact>
    Public Sub Kapat_KaydedilmemisDegisiklikteSorar()
        Dim Fis = YeniFis()
        ' Nothing has changed yet, so the close asks nothing.
        Using D As New Diyalog()
            Fis.btnKapat.PerformClick()
            Assert.Empty(D.Metinler)
        End Using
        ' After closing, the form may be disposed or just hidden; either one passes.
        Assert.True(Fis.IsDisposed Or Not Fis.Visible)
        Fis = YeniFis()
        Fis.txtcarfisaciklama1.Text = "yazildi"
        ' With a change typed, No keeps the form open, and Yes then lets it close.
        Using D As New Diyalog(DialogResult.No)
            Fis.btnKapat.PerformClick()
            Assert.Equal({Ileti.AskCloseSave}, D.Metinler)
        End Using
        Assert.True(Fis.Visible)
        Using D As New Diyalog(DialogResult.Yes)
            Fis.btnKapat.PerformClick()
        End Using
        Assert.False(Fis.Visible)
        Fis.Dispose()
    End Sub

    <Fact>
    Public Sub KaynakBelgeButonlari_LisanssizKapali()
        For Each Kaynak In {3, 4, 38, 39}
            Dim RefNo = KayitliFis("CF-A", 3D)
            ' Gives the voucher another source code and a counter ref no of 9, so the ref box has
            ' a value while its buttons must stay disabled.
            Sunucu.Deger("UPDATE CARFIS SET CARFISKAYNAK=@p1, CARFISKARREFNO=9 WHERE CARFISREFNO=@p0", RefNo, Kaynak)
            Dim Fis = EskiFis(RefNo)
            Assert.False(Fis.txtcarfiskarrefno.Properties.Buttons(0).Enabled)
            Assert.False(Fis.txtcarfiskarrefno.Properties.Buttons(1).Enabled)
            ' A voucher of another module is saved here only after a question.
            Assert.Equal({"Kaynak Fiş Cari Değil ..." & vbCrLf & "Yinede Kayıt İşlemine Devam Etmek İstediğinizden Emin misiniz ..."}, Kaydet(Fis, DialogResult.No))
            Kapat(Fis)
        Next
    End Sub
End Class
