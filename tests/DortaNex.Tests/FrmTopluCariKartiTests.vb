Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The xUnit collection runs its classes one after another on the shared Sunucu fixture, so the
''' renamed-table steps below never overlap another test's database use.
''' </summary>
<Collection("Sunucu")>
Public Class FrmTopluCariKartiTests
    Private ReadOnly Sunucu As Sunucu
    ''' <summary>
    ''' xUnit builds a new instance per test; this shared flag keeps the seeding to the first one.
    ''' </summary>
    Private Shared Hazir As Boolean

    Public Sub New(sunucu As Sunucu)
        Me.Sunucu = sunucu
        If Hazir Then Return
        Hazir = True
        ' TOP-VAR is an existing card with a tax number, so entering its code offers to load it
        ' and fills the title, tax number and "Mevcut Cari".
        sunucu.Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARVERHESNO, CARCALFLAG) VALUES ('TOP-VAR', 'Top Kayıtlı Cari', '1234567890', 1)")
        ' TOP-HAR gets a voucher line on the next line, so it is a card that has movements; saving
        ' a row with its code is refused with the movement message.
        sunucu.Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARCALFLAG) VALUES ('TOP-HAR', 'Top Hareketli', 1)")
        Fis(#3/1/2026#, "TOP-H", 2, Satir("TOP-HAR", 1, 10))
        ' This special-code row is what the picker for CAROZKOD3 offers as TOP-OZ3.
        sunucu.Deger("INSERT INTO OZELKOD (OZKMODUL, OZKNO, OZKKOD, OZKACIKLAMA) VALUES (2, 3, 'TOP-OZ3', 'Üçüncü')")
        ' The tax office and region rows live in the DNMASTER database, reached by the three-part
        ' names.
        sunucu.Deger("INSERT INTO DNMASTER..VERDAIRE (VERADI, VERIL) VALUES ('Top Konak', 'İzmir')")
        ' The regions form a chain through BOLGEUSTGRUP: Topil sits under Topülke, and Topilçe
        ' under Topil. The region pickers are answered in that order.
        sunucu.Deger("INSERT INTO DNMASTER..BOLGEADRES (BOLGETIP, BOLGEADI, BOLGEUSTGRUP) VALUES (1, 'Topülke', '')")
        sunucu.Deger("INSERT INTO DNMASTER..BOLGEADRES (BOLGETIP, BOLGEADI, BOLGEUSTGRUP) VALUES (2, 'Topil', 'Topülke')")
        sunucu.Deger("INSERT INTO DNMASTER..BOLGEADRES (BOLGETIP, BOLGEADI, BOLGEUSTGRUP) VALUES (3, 'Topilçe', 'Topil')")
    End Sub

    Private Shared Function Yeni() As FrmTopluCariKarti
        Dim Frm As New FrmTopluCariKarti
        ' The form is shown so the grid can open in-place editors and its buttons can be clicked.
        Frm.Show()
        Return Frm
    End Function

    ''' <summary>Types a value into a cell as a user does: focus the cell, open its editor, write, leave it.</summary>
    Private Shared Sub Yaz(frm As FrmTopluCariKarti, satir As Integer, alan As String, deger As String)
        Dim V = frm.GridViewTopluCariKarti
        V.FocusedRowHandle = satir
        V.FocusedColumn = V.Columns(alan)
        ' The value is written into the opened editor and posted by CloseEditor, so the same cell
        ' checks run as for typing; dialogs those checks raise need a Diyalog around the call.
        V.ShowEditor()
        Editor(V).EditValue = deger
        V.CloseEditor()
    End Sub

    Private Shared Function Hucre(frm As FrmTopluCariKarti, satir As Integer, alan As String) As String
        ' An empty cell holds DBNull, whose ToString is "", so blank cells read as "".
        Return frm.GridViewTopluCariKarti.GetRowCellValue(satir, alan).ToString
    End Function

    ''' <summary>Presses the button of a cell's editor.</summary>
    Private Shared Sub HucreButon(frm As FrmTopluCariKarti, satir As Integer, alan As String)
        Dim V = frm.GridViewTopluCariKarti
        V.FocusedRowHandle = satir
        V.FocusedColumn = V.Columns(alan)
        V.ShowEditor()
        ' The cast fails if the column's editor is not a ButtonEdit; only the first button is
        ' pressed.
        Dim Ed = CType(Editor(V), ButtonEdit)
        Ed.PerformClick(Ed.Properties.Buttons(0))
    End Sub

    ''' <summary>A dialog answer that double-clicks the picker's row whose first column holds the value.</summary>
    Private Shared Function Secen(alan As String, deger As String) As Action(Of Form)
        Return Sub(f As Form)
                   Dim Grid = Izgara(f)
                   Dim V = CType(Grid.MainView, GridView)
                   ' The first row whose trimmed value equals the text is focused; First throws if
                   ' the picker lists no such row.
                   V.FocusedRowHandle = Enumerable.Range(0, V.DataRowCount).First(Function(h) V.GetRowCellValue(h, alan).ToString.Trim = deger)
                   CiftTikla(Grid)
               End Sub
    End Function

    Private Shared Function Izgara(c As Control) As DevExpress.XtraGrid.GridControl
        ' This searches depth-first through nested controls and returns the first GridControl
        ' found, or Nothing if there is none.
        Return If(TryCast(c, DevExpress.XtraGrid.GridControl), c.Controls.Cast(Of Control).Select(Function(a) Izgara(a)).FirstOrDefault(Function(g) g IsNot Nothing))
    End Function

    Private Function Var(tablo As String, alan As String, kod As String) As Boolean
        ' Only the code is passed as a parameter; the table and column names are joined into the
        ' SQL text, so callers pass fixed names.
        Return CInt(Sunucu.Deger("SELECT COUNT(*) FROM " & tablo & " WHERE " & alan & "=@p0", kod)) > 0
    End Function

    ''' <summary>Saves, answering the confirmation and the message that follows; returns the message's text.</summary>
    Private Shared Function Kaydet(frm As FrmTopluCariKarti) As String
        Using D As New Diyalog(DialogResult.Yes, DialogResult.OK)
            frm.btnKaydet.PerformClick()
            ' Yes answers the confirmation and OK the result message, and the last recorded text
            ' is that message.
            Return D.Metinler.Last
        End Using
    End Function

    <Fact>
    Public Sub Kaydet_KartlariAdresVeKimlikleriyleYazar()
        Using Frm = Yeni()
            ' Row 0 gets every field and row 3 only a code and title; the empty rows 1 and 2
            ' between them must not stop the save.
            Yaz(Frm, 0, "CARKOD", "TOP-1")
            Yaz(Frm, 0, "CARUNVAN", "Top Bir Ltd")
            Yaz(Frm, 0, "CARVERHESNO", "1111111111")
            Yaz(Frm, 0, "KIMMERNISNO", "22222222222")
            Yaz(Frm, 0, "ADRADRES1", "Top Cd. 1")
            Yaz(Frm, 0, "ADRIL", "İzmir")
            Yaz(Frm, 3, "CARKOD", "TOP-2")
            Yaz(Frm, 3, "CARUNVAN", "Top İki AŞ")
            ' Typing into an empty row marks its state as "Yeni Cari".
            Assert.Equal("Yeni Cari", Hucre(Frm, 0, "CARSTATE"))
            Assert.Equal("Cari Kartlar Başarıyla Oluşturuldu ...", Kaydet(Frm))
            Assert.Equal("Top Bir Ltd", Sunucu.Deger("SELECT CARUNVAN FROM CARKART WHERE CARKOD='TOP-1'"))
            Assert.Equal("1111111111", Sunucu.Deger("SELECT CARVERHESNO FROM CARKART WHERE CARKOD='TOP-1'"))
            ' Its correspondence, invoice and dispatch addresses are the written address 1, as on the card screen.
            Assert.Equal("1/1/1", Sunucu.Deger("SELECT CAST(CARYAZADRNO AS VARCHAR) + '/' + CAST(CARFATADRNO AS VARCHAR) + '/' + CAST(CARIRSADRNO AS VARCHAR) FROM CARKART WHERE CARKOD='TOP-1'"))
            Assert.Equal("Top Cd. 1 İzmir", Sunucu.Deger("SELECT ADRADRES1 + ' ' + ADRIL FROM ADRESLER WHERE ADRKOD1='TOP-1' AND ADRMODUL=2 AND ADRITEMNO=1"))
            ' The identity number goes to KIMLIKLER, not CARKART.
            Assert.Equal("22222222222", Sunucu.Deger("SELECT KIMMERNISNO FROM KIMLIKLER WHERE KIMKOD='TOP-1' AND KIMMODUL=2"))
            Assert.Equal("Top İki AŞ", Sunucu.Deger("SELECT CARUNVAN FROM CARKART WHERE CARKOD='TOP-2'"))
            Using D As New Diyalog()
                Frm.Close()
                ' Once everything is saved, closing raises no question.
                Assert.Empty(D.Metinler)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Kaydet_EksikVeHataliAlanlardaUyarirHicbirSeyYazmaz()
        ' Each case pairs four values for row 1 (code, title, tax number, ID number) with the
        ' message expected. The tax number has 9 digits where 10 are needed, and the ID number has
        ' 10 where 11 are needed.
        For Each Durum In {({"", "Top Unvansız Kod", "", ""}, "Lütfen Cari Kodu Belirtiniz ..."),
                           ({"TOP-E1", "", "", ""}, "Lütfen Cari Ünvanı Belirtiniz ..."),
                           ({"TOP-E2", "Top Vergi", "123456789", ""}, "Vergi No Alanı 10 Karakter Olmalı"),
                           ({"TOP-E3", "Top Tc", "", "1234567890"}, "Tc.No Alanı 11 Karakter Olmalı"),
                           ({"TOP-HAR", "Top Hareketli", "", ""}, "Hareket Görmüş Cari Kartı Silme İşlemi Yapılamaz ...")}
            Using Frm = Yeni(), D As New Diyalog()
                ' Row 0 is valid, so its card TOP-E0 being absent afterwards shows that a bad row
                ' blocks the whole save.
                Yaz(Frm, 0, "CARKOD", "TOP-E0")
                Yaz(Frm, 0, "CARUNVAN", "Top Geçerli")
                Dim Alanlar = {"CARKOD", "CARUNVAN", "CARVERHESNO", "KIMMERNISNO"}
                For j = 0 To 3
                    ' Only non-empty values are typed, in the order code, title, tax number, ID
                    ' number.
                    If Durum.Item1(j) <> "" Then Yaz(Frm, 1, Alanlar(j), Durum.Item1(j))
                Next
                Frm.btnKaydet.PerformClick()
                Assert.Equal(Durum.Item2, D.Metinler.Last)
                ' The check moves the focus to the offending row 1.
                Assert.Equal(1, Frm.GridViewTopluCariKarti.FocusedRowHandle)
                Frm.Close()
            End Using
            Assert.False(Var("CARKART", "CARKOD", "TOP-E0"))
        Next
        ' None of the case codes was written either.
        Assert.False(Var("CARKART", "CARKOD", "TOP-E1") Or Var("CARKART", "CARKOD", "TOP-E2") Or Var("CARKART", "CARKOD", "TOP-E3"))
    End Sub

    <Fact>
    Public Sub Kaydet_BirKartYazilamazsaHicbiriYazilmaz()
        Using Frm = Yeni()
            Yaz(Frm, 0, "CARKOD", "TOP-T1")
            Yaz(Frm, 0, "CARUNVAN", "Top İşlem Bir")
            Yaz(Frm, 1, "CARKOD", "TOP-T2")
            Yaz(Frm, 1, "CARUNVAN", "Top İşlem İki")
            ' Renaming the identity table makes the identity write fail after the cards and
            ' addresses would have been written.
            Sunucu.Deger("ALTER TABLE KIMLIKLER RENAME TO KIMLIKLER_YOK")
            Try
                Assert.Contains("KIMLIKLER", Kaydet(Frm))
            Finally
                Sunucu.Deger("ALTER TABLE KIMLIKLER_YOK RENAME TO KIMLIKLER")
            End Try
            ' Neither the card nor the address of TOP-T1 is left behind, so the failed save wrote
            ' nothing.
            Assert.False(Var("CARKART", "CARKOD", "TOP-T1") Or Var("ADRESLER", "ADRKOD1", "TOP-T1"))
            ' The same rows save on a second try, so the failure did not clear the grid.
            Assert.Equal("Cari Kartlar Başarıyla Oluşturuldu ...", Kaydet(Frm))
            Assert.True(Var("CARKART", "CARKOD", "TOP-T1") And Var("CARKART", "CARKOD", "TOP-T2"))
        End Using
    End Sub

    <Fact>
    Public Sub KodGirisi_BaskaSatirdaVeKayitliKoduDenetler()
        Using Frm = Yeni()
            Yaz(Frm, 0, "CARKOD", "TOP-K1")
            Assert.Equal("Yeni Cari", Hucre(Frm, 0, "CARSTATE"))
            Using D As New Diyalog(DialogResult.OK)
                ' A code already used in row 0 is refused: the cell is emptied and the focus goes
                ' back to row 0.
                Yaz(Frm, 2, "CARKOD", "TOP-K1")
                Assert.Equal({"Kart Kodu Kullanılmış ..."}, D.Metinler)
            End Using
            Assert.Equal("", Hucre(Frm, 2, "CARKOD"))
            Assert.Equal(0, Frm.GridViewTopluCariKarti.FocusedRowHandle)
            Using D As New Diyalog(DialogResult.No)
                Yaz(Frm, 2, "CARKOD", "TOP-VAR")
                ' An existing card's code raises a load question, and No empties the cell.
                Assert.Equal("Cari Kodu Daha Önce Kullanılmış" & vbNewLine & "Cari Bilgilerini Yüklemek İster misiniz ...", D.Metinler.Single)
            End Using
            Assert.Equal("", Hucre(Frm, 2, "CARKOD"))
            Using New Diyalog(DialogResult.Yes)
                Yaz(Frm, 2, "CARKOD", "TOP-VAR")
            End Using
            ' Yes loads the card into the row and marks it "Mevcut Cari".
            Assert.Equal({"TOP-VAR", "Top Kayıtlı Cari", "1234567890", "Mevcut Cari"}, {Hucre(Frm, 2, "CARKOD"), Hucre(Frm, 2, "CARUNVAN"), Hucre(Frm, 2, "CARVERHESNO"), Hucre(Frm, 2, "CARSTATE")})
            ' Any other cell: the row is a new card while it holds something, and blank again once emptied.
            Yaz(Frm, 5, "CARUNVAN", "Top Kodsuz")
            Assert.Equal("Yeni Cari", Hucre(Frm, 5, "CARSTATE"))
            Yaz(Frm, 5, "CARUNVAN", "")
            Assert.Equal("", Hucre(Frm, 5, "CARSTATE"))
            Using New Diyalog(DialogResult.Yes)
                ' Unsaved rows make closing ask, so Yes lets the form close.
                Frm.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub HucreSecicileri_CariOzelKodVergiDairesiVeBolgeyiYazar()
        Using Frm = Yeni()
            ' Secen picks TOP-VAR in the code picker, and Yes answers the load question that
            ' follows, just as for a typed code.
            Using New Diyalog(Secen("CARKOD", "TOP-VAR"), DialogResult.Yes)
                HucreButon(Frm, 0, "CARKOD")
            End Using
            Assert.Equal("Mevcut Cari", Hucre(Frm, 0, "CARSTATE"))
            Assert.Equal("Top Kayıtlı Cari", Hucre(Frm, 0, "CARUNVAN"))
            ' The five picker answers are used in the order the buttons below are pressed; country
            ' comes before province and district, as the region chain runs.
            Using New Diyalog(Secen("OZKKOD", "TOP-OZ3"), Secen("VERADI", "Top Konak"), Secen("BOLGEADI", "Topülke"), Secen("BOLGEADI", "Topil"), Secen("BOLGEADI", "Topilçe"))
                HucreButon(Frm, 1, "CAROZKOD3")
                HucreButon(Frm, 1, "CARVERDAIRE")
                HucreButon(Frm, 1, "ADRULKE")
                HucreButon(Frm, 1, "ADRIL")
                HucreButon(Frm, 1, "ADRILCE")
            End Using
            Assert.Equal({"TOP-OZ3", "Top Konak", "Topülke", "Topil", "Topilçe"}, {"CAROZKOD3", "CARVERDAIRE", "ADRULKE", "ADRIL", "ADRILCE"}.Select(Function(a) Hucre(Frm, 1, a)))
            Using New Diyalog(DialogResult.Yes)
                Frm.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub KontrolEt_BosSatirlariAtlarDurumlariYazar()
        Using Frm = Yeni()
            ' Row 0 is a new card and row 1 loads TOP-VAR; both states are then wiped to show that
            ' the check writes them again.
            Yaz(Frm, 0, "CARKOD", "TOP-KE")
            Yaz(Frm, 0, "CARUNVAN", "Top Kontrol")
            Using New Diyalog(DialogResult.Yes)
                Yaz(Frm, 1, "CARKOD", "TOP-VAR")
            End Using
            For i = 0 To 1
                Frm.GridViewTopluCariKarti.GetDataRow(i)("CARSTATE") = ""
            Next
            Using D As New Diyalog()
                Frm.btnKontrolEt.PerformClick()
                ' With valid rows the check raises no message and only restores "Yeni Cari" and
                ' "Mevcut Cari".
                Assert.Empty(D.Metinler)
            End Using
            Assert.Equal({"Yeni Cari", "Mevcut Cari"}, {Hucre(Frm, 0, "CARSTATE"), Hucre(Frm, 1, "CARSTATE")})
            ' Row 4 gets a title but no code, so the check stops on it with the code message and
            ' focuses row 4.
            Yaz(Frm, 4, "CARUNVAN", "Top Kodu Yok")
            Using D As New Diyalog(DialogResult.OK)
                Frm.btnKontrolEt.PerformClick()
                Assert.Equal({"Lütfen Cari Kodu Belirtiniz ..."}, D.Metinler)
            End Using
            Assert.Equal(4, Frm.GridViewTopluCariKarti.FocusedRowHandle)
            ' Checking never saves: TOP-KE is still absent.
            Assert.False(Var("CARKART", "CARKOD", "TOP-KE"))
            Using New Diyalog(DialogResult.Yes)
                Frm.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TumCarileriGetirVeTemizle()
        Using Frm = Yeni()
            Dim V = Frm.GridViewTopluCariKarti
            ' An empty form starts with 101 blank rows.
            Assert.Equal(101, V.DataRowCount)
            Sunucu.Deger("ALTER TABLE KIMLIKLER RENAME TO KIMLIKLER_YOK")
            Try
                Using D As New Diyalog(DialogResult.Yes, DialogResult.OK)
                    ' Yes confirms loading, and with the identity table renamed the last message
                    ' names KIMLIKLER.
                    Frm.btnTumUrunleriGetir.PerformClick()
                    Assert.Contains("KIMLIKLER", D.Metinler.Last)
                End Using
            Finally
                Sunucu.Deger("ALTER TABLE KIMLIKLER_YOK RENAME TO KIMLIKLER")
            End Try
            Using New Diyalog(DialogResult.Yes)
                Frm.btnTumUrunleriGetir.PerformClick()
            End Using
            Dim Kodlar = Enumerable.Range(0, V.DataRowCount).Select(Function(h) Hucre(Frm, h, "CARKOD")).ToList
            ' Loading all cards gives one row per CARKART row, with no blank rows added.
            Assert.Equal(CInt(Sunucu.Deger("SELECT COUNT(*) FROM CARKART")), Kodlar.Count)
            Assert.Contains("TOP-VAR", Kodlar)
            Using New Diyalog(DialogResult.Yes)
                ' Clearing, once confirmed, restores the 101 blank rows.
                Frm.btnTemizle.PerformClick()
            End Using
            Assert.Equal(101, V.DataRowCount)
            Assert.True(Enumerable.Range(0, V.DataRowCount).All(Function(h) Hucre(Frm, h, "CARKOD") = ""))
            Using D As New Diyalog(DialogResult.No)
                ' The loaded rows count as unsaved, so No to the close question keeps the form
                ' visible.
                Frm.Close()
                Assert.Single(D.Metinler)
            End Using
            Assert.True(Frm.Visible)
            Using New Diyalog(DialogResult.Yes)
                Frm.Close()
            End Using
            Assert.False(Frm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SatirAraclari_EkleSilKopyalaTasiGenislikKolonlar()
        Using Frm = Yeni()
            Dim V = Frm.GridViewTopluCariKarti
            Yaz(Frm, 0, "CARUNVAN", "A")
            Yaz(Frm, 1, "CARUNVAN", "B")
            Dim Unvanlar = Function() Enumerable.Range(0, 3).Select(Function(h) Hucre(Frm, h, "CARUNVAN")).ToArray
            V.FocusedRowHandle = 1
            ' The traced steps are: insert at row 1 gives A, "", B (102 rows); deleting row 1
            ' gives A, B, ""; copying row 0 puts a copy below it, giving A, A, B.
            Frm.btnSatirEkle.PerformClick()
            Assert.Equal({"A", "", "B"}, Unvanlar())
            Assert.Equal(102, V.DataRowCount)
            Frm.btnSatirSil.PerformClick()
            Assert.Equal({"A", "B", ""}, Unvanlar())
            V.FocusedRowHandle = 0
            Frm.btnKopyala.PerformClick()
            Assert.Equal({"A", "A", "B"}, Unvanlar())
            V.FocusedRowHandle = 2
            ' Moving row 2 up swaps it with row 1 (A, B, A), and the focus follows it to row 1;
            ' moving down undoes that.
            Frm.btnYukari.PerformClick()
            Assert.Equal({"A", "B", "A"}, Unvanlar())
            Assert.Equal(1, V.FocusedRowHandle)
            Frm.btnAsagi.PerformClick()
            Assert.Equal({"A", "A", "B"}, Unvanlar())
            Dim Kolon = V.Columns("CARUNVAN3")
            Kolon.Width = 5
            Frm.btnOtoGenislik.PerformClick()
            Assert.True(Kolon.Width > 5)
            Frm.btnKolonSecimi.PerformClick()
            ' The column chooser is not answered by Diyalog, so its window, titled "Kolonlar", is
            ' found and disposed directly.
            Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "Kolonlar").Dispose()
            Using New Diyalog(DialogResult.Yes)
                Frm.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DisaVerSablonVeDisardanAl()
        ' A GUID in the name keeps the temporary file from clashing with others.
        Dim Dosya = IO.Path.Combine(IO.Path.GetTempPath(), "toplu-" & Guid.NewGuid.ToString("N") & ".xls")
        ' The file is an XML spreadsheet with a header row of column names and one data row.
        IO.File.WriteAllText(Dosya, "<?xml version=""1.0""?><Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""><Worksheet ss:Name=""x""><Table>" &
                             "<Row><Cell><Data ss:Type=""String"">CARKOD</Data></Cell><Cell><Data ss:Type=""String"">CARUNVAN</Data></Cell></Row>" &
                             "<Row><Cell><Data ss:Type=""String"">TOP-I1</Data></Cell><Cell><Data ss:Type=""String"">Top Dışarıdan</Data></Cell></Row></Table></Worksheet></Workbook>")
        Using Frm = Yeni()
            Dim V = Frm.GridViewTopluCariKarti
            Using D As New Diyalog(DialogResult.Cancel)
                Frm.btnDisaVer.PerformClick()
                Assert.Equal({"Dışa Aktar - Toplu Cari Kartı Listesi"}, D.Metinler)
            End Using
            Dim SablonSatir = -1
            Dim SablonKolon As Boolean
            Using D As New Diyalog(CType(Sub(f As Form)
                                             ' These values are read while the template's export
                                             ' dialog is open, before it is cancelled.
                                             SablonSatir = V.DataRowCount
                                             SablonKolon = V.Columns("CARKOD").Visible
                                             f.DialogResult = DialogResult.Cancel
                                         End Sub, Action(Of Form)))
                Frm.btnSablonOlustur.PerformClick()
                Assert.Equal({"Dışa Aktar - Toplu Cari Kartı Şablonu"}, D.Metinler)
            End Using
            ' While the template is being exported the grid is empty but the code column is
            ' visible; afterwards the 101 rows are back.
            Assert.Equal(0, SablonSatir)
            Assert.True(SablonKolon)
            Assert.Equal(101, V.DataRowCount)
            Using New Diyalog(CType(Sub(f As Form)
                                        ' The import window reads the file, and OK returns its
                                        ' rows to the form.
                                        CType(f, ObredexForms.FrmImports).Al(Dosya)
                                        f.DialogResult = DialogResult.OK
                                    End Sub, Action(Of Form)))
                Frm.btnDisardanAl.PerformClick()
            End Using
            ' The imported row is appended after the 101 blank rows, at index 101.
            Assert.Equal({"TOP-I1", "Top Dışarıdan"}, {Hucre(Frm, 101, "CARKOD"), Hucre(Frm, 101, "CARUNVAN")})
            Assert.Equal("Cari Kartlar Başarıyla Oluşturuldu ...", Kaydet(Frm))
            Assert.True(Var("CARKART", "CARKOD", "TOP-I1"))
        End Using
        IO.File.Delete(Dosya)
    End Sub

    <Fact>
    Public Sub Yapistir_PanodakiSatirlariOdaktakiHucredenYazar()
        Using Frm = Yeni()
            Dim V = Frm.GridViewTopluCariKarti
            ' The paste starts at the last row, 100, in the code column.
            V.FocusedRowHandle = 100
            V.FocusedColumn = V.Columns("CARKOD")
            Clipboard.SetText("TOP-P1" & vbTab & "Top Pano Bir" & vbCrLf & "TOP-P2" & vbTab & "Top Pano İki" & vbCrLf & "TOP-P1" & vbCrLf)
            ' A pasted cell is checked as a typed one: the repeated code is refused and cleared.
            Using D As New Diyalog(DialogResult.OK)
                Frm.btnYapistir.PerformClick()
                Assert.Equal({"Kart Kodu Kullanılmış ..."}, D.Metinler)
            End Using
            ' The three pasted lines grow the grid from 101 to 103 rows, so the pasted rows are
            ' 100, 101 and 102.
            Assert.Equal(103, V.DataRowCount)
            ' The third line repeats TOP-P1, so its code cell is refused and left empty.
            Assert.Equal({"TOP-P1", "Top Pano Bir", "TOP-P2", "Top Pano İki", ""}, {Hucre(Frm, 100, "CARKOD"), Hucre(Frm, 100, "CARUNVAN"), Hucre(Frm, 101, "CARKOD"), Hucre(Frm, 101, "CARUNVAN"), Hucre(Frm, 102, "CARKOD")})
            Assert.Equal("Cari Kartlar Başarıyla Oluşturuldu ...", Kaydet(Frm))
            Assert.True(Var("CARKART", "CARKOD", "TOP-P1") And Var("CARKART", "CARKOD", "TOP-P2"))
        End Using
    End Sub
End Class
