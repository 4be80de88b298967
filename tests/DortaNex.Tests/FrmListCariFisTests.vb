Imports ObredexCommon
Imports ObredexCommon.Obredex.Data.Eta.Manage
Imports ObredexCommon.Obredex.Data.Eta.Models

''' <summary>Vouchers saved through the shared code as the voucher screen saves them, and what a user does on a grid.</summary>
Friend Module CariOrnek
    ''' <summary>
    ''' Builds one voucher line. The title comes from Unvan, so it matches what Cari inserted for
    ''' the same code. A nonzero foreign amount sets the currency code to USD; zero leaves it empty.
    ''' </summary>
    Function Satir(kod As String, gcFlag As Integer, tutar As Decimal, Optional dovTutar As Decimal = 0, Optional islemTip As Integer = 1) As ModelCariGrup.CARHAR
        Return New ModelCariGrup.CARHAR With {.CARHARCARKOD = kod, .CARHARCARUNVAN = Unvan(kod), .CARHARGCFLAG = gcFlag, .CARHARTUTAR = tutar,
                                              .CARHARDOVTUTAR = dovTutar, .CARHARDOVKOD = If(dovTutar = 0, "", "USD"), .CARHARISTIPNO = islemTip}
    End Function

    ''' <summary>Saves a voucher of type 1 on the first line's account; returns its reference number.</summary>
    Function Fis(tarih As Date, evrakNo As String, kaynak As Integer, ParamArray satirlar() As ModelCariGrup.CARHAR) As Integer
        ' Account code and title come from satirlar(0), so at least one line is required; an empty
        ' call throws on that index.
        Dim Baslik As New ModelCariGrup.CARFIS With {.CARFISTIPI = 1, .CARFISKAYNAK = kaynak, .CARFISTAR = tarih, .CARFISEVRAKNO1 = evrakNo,
                                                    .CARFISCARKOD = satirlar(0).CARHARCARKOD, .CARFISCARUNVAN = satirlar(0).CARHARCARUNVAN,
                                                    .CARHARLIST = satirlar.ToList}
        ' Inserts through ManageCari using the shared command, master name and user. It passes a
        ' one-element list and returns the reference number of the first result.
        Return New ManageCari(Islemler.Command, Islemler.MasterName, Islemler.KulKod).InsertCariFis({Baslik}.ToList)(0).RefNo
    End Function

    Sub Cari(sunucu As Sunucu, kod As String)
        ' Inserts the card with the same title text that Satir puts on the voucher lines for this
        ' code.
        sunucu.Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARCALFLAG) VALUES (@p0, @p1, 1)", kod, Unvan(kod))
    End Sub

    Function Unvan(kod As String) As String
        ' For example, LCF1 gives "LCF1 Ticaret".
        Return kod & " Ticaret"
    End Function

    Sub CiftTikla(grid As DevExpress.XtraGrid.GridControl)
        ' The grid control's first DataGridView child is the surface that gets the double-click.
        ' OnDoubleClick is raised on it through reflection.
        Dim Yuzey = grid.Controls.OfType(Of DataGridView).First
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Yuzey, {EventArgs.Empty})
    End Sub

    ''' <summary>The cell editor that the view has laid over its grid.</summary>
    Function Editor(view As DevExpress.XtraGrid.Views.Grid.GridView) As DevExpress.XtraEditors.BaseEdit
        ' First throws when no editor is open over the grid.
        Return view.GridControl.Controls.OfType(Of DataGridView).First.Controls.OfType(Of DevExpress.XtraEditors.BaseEdit).First
    End Function

    Sub Tus(kontrol As Control, tus As Keys)
        ' Raises only KeyDown, directly on the control through reflection, so its handlers run
        ' without focus; no KeyPress or KeyUp follows.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(kontrol, {New KeyEventArgs(tus)})
    End Sub

    ''' <summary>Types the text key by key into an editor's box from its start, as after a click at the box's left.</summary>
    Sub Yaz(editor As Control, metin As String)
        ' The editor's first inner TextBox; First throws if it has none.
        Dim Kutu = editor.Controls.OfType(Of TextBox).First
        Kutu.Select(0, 0)
        For Each c In metin
            ' &H102 is WM_CHAR, so each character goes through the box's own message handling as a
            ' typed character, and masks see it. Reading Handle creates the handle if it does not
            ' exist yet.
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Kutu, {Message.Create(Kutu.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
        Next
    End Sub

    ''' <summary>Focuses the row whose field holds the value.</summary>
    Sub Odakla(view As DevExpress.XtraGrid.Views.Grid.GridView, alan As String, deger As Object)
        ' Both sides are compared through ToString, so an Integer reference matches its cell.
        ' First throws when no row matches, and a Nothing cell throws on ToString.
        view.FocusedRowHandle = Enumerable.Range(0, view.DataRowCount).First(Function(h) view.GetRowCellValue(h, alan).ToString = deger.ToString)
    End Sub

    ''' <summary>All texts shown on a window.</summary>
    Function Yazilar(f As Control) As String
        ' Depth-first: the control's own text, then each child's texts, joined by line feeds. This
        ' lets a test search a whole window for a text.
        Return f.Text & vbLf & String.Join(vbLf, f.Controls.Cast(Of Control).Select(Function(c) Yazilar(c)))
    End Function

    ''' <summary>Cancels a dialog after the answerer's turn, so the answerer can also answer what its closing asks.</summary>
    Sub Vazgec(f As Form)
        ' BeginInvoke posts the change to the form's message queue, so it runs only after the
        ' current handler has returned.
        f.BeginInvoke(New Action(Sub() f.DialogResult = DialogResult.Cancel))
    End Sub

    ''' <summary>Picks the focused (first) voucher type; a list that picks nothing is cancelled.</summary>
    Sub TipSec(f As Form)
        CiftTikla(CType(f, FrmCarFisTipList).GridControl1)
        ' If the double-click did not close the list with OK, the list is cancelled so that its
        ' ShowDialog still returns.
        If f.DialogResult <> DialogResult.OK Then Vazgec(f)
    End Sub

    ''' <summary>Picks the row whose field holds the value in a picker list; a list that picks nothing is cancelled.</summary>
    Sub Sec(f As Form, alan As String, deger As Object)
        Try
            ' The first grid anywhere in the form, found through Kontroller's recursive walk.
            Dim Grid = Kontroller(f).OfType(Of DevExpress.XtraGrid.GridControl).First
            Odakla(CType(Grid.MainView, DevExpress.XtraGrid.Views.Grid.GridView), alan, deger)
            CiftTikla(Grid)
        Finally
            ' This sits in Finally so that a failed search or focus still cancels the list instead
            ' of leaving a modal window open.
            If f.DialogResult <> DialogResult.OK Then Vazgec(f)
        End Try
    End Sub

    Function Kontroller(c As Control) As IEnumerable(Of Control)
        ' Flattens the control tree parent-first: each child, then all of that child's
        ' descendants.
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(Kontroller(k)))
    End Function

    Function AcikFormlar(Of T As Form)() As List(Of T)
        ' A snapshot of the open forms of type T, in the order Application.OpenForms holds them.
        Return Application.OpenForms.OfType(Of T).ToList
    End Function
End Module

<Collection("Sunucu")>
Public Class FrmListCariFisTests
    Private ReadOnly Sunucu As Sunucu
    ''' <summary>
    ''' Shared, so the RefA guard holds across per-test instances.
    ''' </summary>
    Private Shared RefA, RefB, RefFat As Integer

    Public Sub New(sunucu As Sunucu)
        Me.Sunucu = sunucu
        If RefA <> 0 Then Return
        Cari(sunucu, "LCF1")
        Cari(sunucu, "LCF2")
        ' RefA has two lines: 500 debit to LCF1 and 500 credit to LCF2. RefB has 75 debit to LCF2.
        ' RefFat is of source 3 with 118 to LCF1. Each header takes the account of its first line,
        ' so RefB's account is LCF2.
        RefA = Fis(#2/1/2026#, "LCF-A", 2, Satir("LCF1", 1, 500), Satir("LCF2", 2, 500))
        RefB = Fis(#2/2/2026#, "LCF-B", 2, Satir("LCF2", 1, 75))
        RefFat = Fis(#2/3/2026#, "LCF-F", 3, Satir("LCF1", 1, 118))
    End Sub

    Private Function Liste(dialog As Boolean) As FrmListCariFis
        Dim Frm As New FrmListCariFis(dialog)
        If Not dialog Then Frm.Show()
        Return Frm
    End Function

    <Fact>
    Public Sub Liste_FisleriEkleyeniyleVeOdaktakininKalemleriyleGosterir()
        Using Frm = Liste(False)
            Odakla(Frm.gridViewFisListesi, "CARFISREFNO", RefA)
            Dim h = Frm.gridViewFisListesi.FocusedRowHandle
            ' The test expects both adder and updater to show ADMIN for a voucher saved through
            ' ManageCari.
            Assert.Equal("ADMIN", Frm.gridViewFisListesi.GetRowCellDisplayText(h, "EKLEYEN"))
            Assert.Equal("ADMIN", Frm.gridViewFisListesi.GetRowCellDisplayText(h, "GUNCELLEYEN"))
            Assert.Equal("CARİ FİŞ", Frm.gridViewFisListesi.GetRowCellValue(h, "CARFTKOD"))
            ' Focusing a voucher fills the line grid. Each line is read as its code plus the Borç
            ' or Alacak text, in the order RefA's lines were saved.
            Dim Kalemler = Enumerable.Range(0, Frm.gridViewKalemListesi.DataRowCount).Select(Function(k) Frm.gridViewKalemListesi.GetRowCellValue(k, "CARHARCARKOD") & " " & Frm.gridViewKalemListesi.GetRowCellDisplayText(k, "CARHARGCFLAG")).ToList
            Assert.Equal({"LCF1 Borç", "LCF2 Alacak"}, Kalemler)
            Odakla(Frm.gridViewFisListesi, "CARFISREFNO", RefB)
            ' Moving the focus reloads the lines: RefB has only one.
            Assert.Equal(1, Frm.gridViewKalemListesi.DataRowCount)
        End Using
    End Sub

    <Fact>
    Public Sub Duzenle_FisiAcar()
        Using Frm = Liste(False)
            Odakla(Frm.gridViewFisListesi, "CARFISREFNO", RefB)
            Frm.btnduzenle.PerformClick()
            ' The voucher form opens without any answerer and stays open after the list, so it is
            ' disposed by hand.
            Dim Fis = AcikFormlar(Of FrmCarFis).Last
            Assert.Equal(RefB.ToString, Fis.txtcarfisrefno.Text)
            Assert.Equal("LCF2", Fis.txtcarfiscarkod.Text)
            Fis.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub Secici_FisiGeriVerir()
        Using Frm = Liste(True), Cevap As New Diyalog(CType(Sub(f As Form)
                                                        ' Runs inside the modal picker; the double-click on
                                                        ' RefB closes it with OK.
                                                        Odakla(Frm.gridViewFisListesi, "CARFISREFNO", RefB)
                                                        CiftTikla(Frm.gridControl1)
                                                    End Sub, Action(Of Form)))
            Assert.Equal(DialogResult.OK, Frm.ShowDialog())
            ' Result carries RefB's reference, account and first document number.
            Assert.Equal(RefB, Frm.Result(0).FisRefNo)
            Assert.Equal("LCF2", Frm.Result(0).CarKod)
            Assert.Equal("LCF-B", Frm.Result(0).EvrakNo1)
        End Using
    End Sub

    <Fact>
    Public Sub YeniFis_SecilenTipteAcar()
        Using Frm = Liste(False), Cevap As New Diyalog(CType(AddressOf TipSec, Action(Of Form)))
            Frm.btnyenifis.PerformClick()
            Dim Fis = AcikFormlar(Of FrmCarFis).Last
            ' An unsaved voucher shows 0 as its reference; Trim allows for padding in the box.
            Assert.Equal("0", Fis.txtcarfisrefno.Text.Trim)
            Assert.Equal("", Fis.txtcarfiscarkod.Text)
            Fis.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub SeciliCariyeYeniFis_CarisiyleAcar()
        Using Frm = Liste(False), Cevap As New Diyalog(CType(AddressOf TipSec, Action(Of Form)))
            Odakla(Frm.gridViewFisListesi, "CARFISREFNO", RefB)
            Frm.btnSeciliCariyeYeniFis.PerformClick()
            Dim Fis = AcikFormlar(Of FrmCarFis).Last
            Assert.Equal("LCF2", Fis.txtcarfiscarkod.Text)
            Fis.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub YeniCari_KartiAcar()
        Dim Acilan As Form = Nothing
        Using Frm = Liste(False), Cevap As New Diyalog(CType(Sub(f As Form)
                                                         Acilan = f
                                                         Vazgec(f)
                                                     End Sub, Action(Of Form)))
            Frm.btnYeniCari.PerformClick()
        End Using
        Assert.IsType(Of FrmCariKart)(Acilan)
    End Sub

    <Fact>
    Public Sub Yazdir_OdaktakiFisIcinTasarimAcar()
        Dim Metin = ""
        ' The answerer collects every text on the window that printing opens, then cancels it. The
        ' test expects those texts to hold CAR_FIS and the focused record number.
        Using Frm = Liste(False), Cevap As New Diyalog(CType(Sub(f As Form)
                                                         Metin = Yazilar(f)
                                                         Vazgec(f)
                                                     End Sub, Action(Of Form)))
            Odakla(Frm.gridViewFisListesi, "CARFISREFNO", RefA)
            Frm.BarButtonItem1.PerformClick()
        End Using
        Assert.Contains("CAR_FIS", Metin)
        Assert.Contains("Kayıt: " & RefA, Metin)
    End Sub

    <Fact>
    Public Sub DisaVer_IkiListeyiAktarir()
        ' Two Cancel answers, one for each export window; their titles are recorded in click
        ' order.
        Using Frm = Liste(False), Cevap As New Diyalog(DialogResult.Cancel, DialogResult.Cancel)
            Frm.btnFisListesiDisaVer.PerformClick()
            Frm.btnKalemListesiDisaVer.PerformClick()
            Assert.Equal({"Dışa Aktar - Cari Fiş Listesi", "Dışa Aktar - Cari Fiş Kalem Listesi"}, Cevap.Metinler)
        End Using
    End Sub

    <Fact>
    Public Sub EntegreFis_LisansYokkenKapaliKalir()
        Using Frm = Liste(False)
            Odakla(Frm.gridViewFisListesi, "CARFISREFNO", RefFat)
            ' The button is already disabled for the focused voucher, and clicking it anyway must
            ' open no form.
            Assert.False(Frm.btnEntegreFisDuzenle.Enabled)
            Dim Onceki = Application.OpenForms.Count
            Frm.btnEntegreFisDuzenle.PerformClick()
            Assert.Equal(Onceki, Application.OpenForms.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Kapat_FormuKapatir()
        ' There is no Using here, because closing has to dispose the form itself.
        Dim Frm = Liste(False)
        Frm.btnkapat.PerformClick()
        Assert.True(Frm.IsDisposed)
    End Sub
End Class
