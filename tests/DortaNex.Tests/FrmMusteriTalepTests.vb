Imports System.IO
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

<Collection("Sunucu")>
Public Class FrmMusteriTalepTests
    Private ReadOnly Sunucu As Sunucu
    ''' <summary>
    ''' Shared guard, set before the inserts, so MT1 (with title, contact and e-mail) and MT2 (with
    ''' only a title) are seeded once per run.
    ''' </summary>
    Private Shared Hazir As Boolean

    Public Sub New(sunucu As Sunucu)
        Me.Sunucu = sunucu
        If Hazir Then Return
        Hazir = True
        sunucu.Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARYETKILI, CAREFATEMAIL, CARCALFLAG) VALUES ('MT1', 'MT1 Makina', 'Ayşe Kaya', 'ayse@mt1.example', 1)")
        sunucu.Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARCALFLAG) VALUES ('MT2', 'MT2 Döküm', 1)")
    End Sub

    ''' <summary>
    ''' Opened for the CRM module and shown, because the tests drive its controls right away.
    ''' </summary>
    Private Function Talep() As FrmMusteriTalep
        Dim Frm As New FrmMusteriTalep(Moduller.Crm)
        Frm.Show()
        Return Frm
    End Function

    ''' <summary>Enters the customer by code (Enter), writes the note and saves with Kaydet; returns the record number.</summary>
    Private Function Kaydet(frm As FrmMusteriTalep, kod As String, notu As String) As Integer
        frm.txtcarkod.Text = kod
        Tus(frm.txtcarkod, Keys.Enter)
        frm.txtnot.Text = notu
        ' Two answers, Yes then OK, used in order for the two windows that saving raises.
        Using New Diyalog(DialogResult.Yes, DialogResult.OK)
            frm.BarButtonItem1.PerformClick()
        End Using
        ' Val gives 0 for an empty or non-numeric box, so a save that did not happen returns 0.
        Return CInt(Val(frm.txtrefno.Text))
    End Function

    <Fact>
    Public Sub MusteriKodu_EnterIleUnvanYetkiliVeEpostayiDoldurur()
        Using Frm = Talep()
            Frm.txtcarkod.Text = "MT1"
            Tus(Frm.txtcarkod, Keys.Enter)
            ' Enter on a known code fills title, contact and e-mail, and sets the card type to
            ' Kayıtlı.
            Assert.Equal({"MT1 Makina", "Ayşe Kaya", "ayse@mt1.example", "Kayıtlı"}, {Frm.txtcarunvan.Text, Frm.txtcaryetkili.Text, Frm.txteposta.Text, Frm.txtkarttipi.Text})
        End Using
    End Sub

    <Fact>
    Public Sub MusteriKodu_ButonCariListesindenSecileniGetirir()
        Using Frm = Talep()
            Using New Diyalog(CType(Sub(f As Form)
                                        Dim Liste = CType(f, FrmListCarKart)
                                        Odakla(Liste.GridViewCariListesi, "CARKOD", "MT2")
                                        CiftTikla(Liste.GridControl1)
                                    End Sub, Action(Of Form)))
                ' The code box's first button opens the card list as a picker; the answerer
                ' focuses MT2 and double-clicks it.
                Frm.txtcarkod.PerformClick(Frm.txtcarkod.Properties.Buttons(0))
            End Using
            Assert.Equal({"MT2", "MT2 Döküm"}, {Frm.txtcarkod.Text, Frm.txtcarunvan.Text})
        End Using
    End Sub

    <Fact>
    Public Sub MusteriKodu_BilinmeyenKodCariListesiniOKodlaAcar()
        Using Frm = Talep()
            Dim Aranan As String = Nothing
            Frm.txtcarkod.Text = "MT-YOK"
            Using New Diyalog(CType(Sub(f As Form)
                                        Aranan = CType(f, FrmListCarKart).txtAra.Text
                                        f.DialogResult = DialogResult.Cancel
                                    End Sub, Action(Of Form)))
                ' An unknown code opens the card list with the code already in its search box.
                ' Cancelling it leaves the title empty.
                Tus(Frm.txtcarkod, Keys.Enter)
            End Using
            Assert.Equal("MT-YOK", Aranan)
            Assert.Equal("", Frm.txtcarunvan.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Kaydet_TalebiNumarasiylaVeNotunuAktiviteOlarakSaklar()
        Using Frm = Talep()
            ' Index 0 is the channel the test expects to be stored as Telefon Görüşmesi.
            Frm.txttaleptipi.SelectedIndex = 0
            ' Typed over today's date through the mask, which puts in the culture's separators.
            Yaz(Frm.txttarih, "20122026")
            Yaz(Frm.txtsaat, "14:30")
            Dim RefNo = Kaydet(Frm, "MT1", "200 adet flanş için fiyat")
            Assert.True(RefNo > 0)
            ' The typed day, month and year digits must come back as a stored date, and the time
            ' as the text typed.
            Assert.Equal("2026-12-20|14:30", CDate(Sunucu.Deger("SELECT TALTARIH FROM TMUSTERITALEP WHERE TALREFNO=@p0", RefNo)).ToString("yyyy-MM-dd") & "|" & Sunucu.Deger("SELECT TALSAAT FROM TMUSTERITALEP WHERE TALREFNO=@p0", RefNo))
            ' The request number is the reference number padded to six digits, so 42 would show as
            ' 000042.
            Assert.Equal(RefNo.ToString("000000"), Frm.txttalepno.Text)
            Assert.Equal("Telefon Görüşmesi", Sunucu.Deger("SELECT TALKANAL FROM TMUSTERITALEP WHERE TALREFNO=@p0", RefNo))
            ' The note is stored as an activity, keyed by reference number, customer code and the
            ' sequence number the form shows after saving.
            Assert.Equal("200 adet flanş için fiyat", Sunucu.Deger("SELECT TEKAKTNOT FROM TEKAKT WHERE TEKAKTREFNO=@p0 AND TEKAKTKOD='MT1' AND TEKAKTSIRANO=@p1", RefNo, CInt(Frm.txtaktsirano.Text)))
            Assert.True(Frm.XtraTabPage3.PageVisible)
            Assert.Equal("Kayıt No :" & RefNo, Frm.txtkayitno.Caption)
        End Using
    End Sub

    <Fact>
    Public Sub Kaydet_YuklenenTalebiVeAktivitesiniGunceller()
        Using Frm = Talep()
            Dim RefNo = Kaydet(Frm, "MT1", "ilk not")
            Frm.txtnot.Text = "değişen not"
            ' Saving a loaded request again updates it: there is still one row, and the note
            ' changes in both tables.
            Using New Diyalog(DialogResult.Yes, DialogResult.OK)
                Frm.BarButtonItem1.PerformClick()
            End Using
            Assert.Equal(1, Sunucu.Deger("SELECT COUNT(*) FROM TMUSTERITALEP WHERE TALREFNO=@p0", RefNo))
            Assert.Equal("değişen not", Sunucu.Deger("SELECT TALNOT FROM TMUSTERITALEP WHERE TALREFNO=@p0", RefNo))
            Assert.Equal("değişen not", Sunucu.Deger("SELECT TEKAKTNOT FROM TEKAKT WHERE TEKAKTREFNO=@p0 AND TEKAKTKOD='MT1'", RefNo))
        End Using
    End Sub

    <Fact>
    Public Sub Kaydet_MusteriVeyaNotYoksaUyarirVeKaydetmez()
        Using Frm = Talep()
            ' Counts all requests first, so an unchanged count at the end proves neither refused
            ' save wrote a row.
            Dim Once = Sunucu.Deger("SELECT COUNT(*) FROM TMUSTERITALEP")
            Frm.txtnot.Text = "müşterisiz"
            Using D As New Diyalog(DialogResult.OK)
                Frm.BarButtonItem1.PerformClick()
                ' The customer is checked first: with a note but no customer, only the customer
                ' warning shows.
                Assert.Equal({"Lütfen Müşteri Seçiniz ..."}, D.Metinler)
            End Using
            Frm.txtcarkod.Text = "MT1"
            Tus(Frm.txtcarkod, Keys.Enter)
            Frm.txtnot.Text = ""
            Using D As New Diyalog(DialogResult.OK)
                Frm.BarButtonItem1.PerformClick()
                Assert.Equal({"Lütfen Not Girişi Yapınız ..."}, D.Metinler)
            End Using
            Assert.Equal(Once, Sunucu.Deger("SELECT COUNT(*) FROM TMUSTERITALEP"))
        End Using
    End Sub

    <Fact>
    Public Sub KaydetVeYeni_KaydedipEkraniBosaltir()
        Using Frm = Talep()
            Frm.txtcarkod.Text = "MT2"
            Tus(Frm.txtcarkod, Keys.Enter)
            Frm.txtnot.Text = "kaydet ve yeni"
            Using New Diyalog(DialogResult.Yes, DialogResult.OK)
                ' Save-and-new takes the same two answers, then empties the screen.
                Frm.BarButtonItem13.PerformClick()
            End Using
            Assert.Equal(1, Sunucu.Deger("SELECT COUNT(*) FROM TMUSTERITALEP WHERE TALNOT='kaydet ve yeni'"))
            Assert.Equal({"", "", "", "Kayıtlı"}, {Frm.txtrefno.Text, Frm.txtcarkod.Text, Frm.txtnot.Text, Frm.txtkarttipi.Text})
            ' The date box resets to the current day in dd.MM.yyyy.
            Assert.Equal(Now.ToString("dd.MM.yyyy"), Frm.txttarih.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Iptal_NedeniSorupTaleplaKaydeder()
        Using Frm = Talep()
            Dim RefNo = Kaydet(Frm, "MT1", "iptal edilecek")
            Using New Diyalog(CType(Sub(f As Form)
                                        CType(f, FrmMusteriTalepIptalNeden).txtneden.Text = "Müşteri vazgeçti"
                                        CType(f, FrmMusteriTalepIptalNeden).SimpleButton2.PerformClick()
                                    End Sub, Action(Of Form)), DialogResult.OK)
                Frm.BarButtonItem3.PerformClick()
            End Using
            Assert.Equal("İptal Edildi", Sunucu.Deger("SELECT TALDURUM FROM TMUSTERITALEP WHERE TALREFNO=@p0", RefNo))
            Assert.Equal("Müşteri vazgeçti", Sunucu.Deger("SELECT TALIPTALNEDEN FROM TMUSTERITALEP WHERE TALREFNO=@p0", RefNo))
            ' After cancelling, the screen is emptied.
            Assert.Equal("", Frm.txtrefno.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Iptal_NedenYazilmadanKapatilirsaVeKayitsizTalepteIptalEtmez()
        Using Frm = Talep()
            ' Without a saved request, the cancel button only warns.
            Using D As New Diyalog(DialogResult.OK)
                Frm.BarButtonItem3.PerformClick()
                Assert.Equal({"Lütfen İptal Edilecek Talebi Seçiniz ..."}, D.Metinler)
            End Using
            Dim RefNo = Kaydet(Frm, "MT1", "iptal edilmeyecek")
            ' Cancel closes the reason window without a reason; the status stays unchanged and the
            ' request stays loaded.
            Using New Diyalog(DialogResult.Cancel)
                Frm.BarButtonItem3.PerformClick()
            End Using
            Assert.Equal("Teklif Hazırlık Bekliyor", Sunucu.Deger("SELECT TALDURUM FROM TMUSTERITALEP WHERE TALREFNO=@p0", RefNo))
            Assert.Equal(RefNo.ToString, Frm.txtrefno.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TalepListe_SecilenTalebiEkranaGetirir()
        Dim RefNo As Integer
        Using Frm = Talep()
            ' Saved on one form and loaded on a fresh one, so the asserted fields can only come
            ' from the list.
            RefNo = Kaydet(Frm, "MT2", "listeden gelecek")
        End Using
        Using Frm = Talep()
            Using New Diyalog(CType(Sub(f As Form)
                                        ' The request list's grid is a direct child of the list
                                        ' window.
                                        Dim Liste = CType(f.Controls.OfType(Of DevExpress.XtraGrid.GridControl).First.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                                        Odakla(Liste, "TALREFNO", RefNo)
                                        CiftTikla(f.Controls.OfType(Of DevExpress.XtraGrid.GridControl).First)
                                    End Sub, Action(Of Form)))
                Frm.BarButtonItem5.PerformClick()
            End Using
            Assert.Equal({RefNo.ToString, "MT2", "MT2 Döküm", "listeden gelecek"}, {Frm.txtrefno.Text, Frm.txtcarkod.Text, Frm.txtcarunvan.Text, Frm.txtnot.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Degisiklik_KapatirkenSorarHayirdaAcikKalir()
        Using Frm = Talep()
            Frm.txtnot.Text = "kaydedilmedi"
            Using D As New Diyalog(DialogResult.No)
                Frm.BarButtonItem4.PerformClick()
                ' The message must be the close-and-save question from Messages; answering No
                ' keeps the form open.
                Assert.Equal({New Obredex.Editors.Messages("").AskCloseSave}, D.Metinler)
            End Using
            Assert.True(Frm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub YeniTalep_KaydedilmemisDegisiklikYokkenSormadanKapanir()
        Dim Frm = Talep()
        ' No answers are given, because no message may appear; the form must dispose itself.
        Using D As New Diyalog()
            Frm.BarButtonItem4.PerformClick()
            Assert.Empty(D.Metinler)
        End Using
        Assert.True(Frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub MusteriIslemleri_SeciliMusteriYeniMusteriVeAdayKartlariniAcar()
        Using Frm = Talep()
            Frm.txtcarkod.Text = "MT1"
            Tus(Frm.txtcarkod, Keys.Enter)
            ' Together these three buttons must open a card for MT1, an empty card and a
            ' potential-customer card, all still open afterwards.
            Frm.BarButtonItem11.PerformClick()
            Frm.BarButtonItem10.PerformClick()
            Frm.SimpleButton2.PerformClick()
            Dim Kartlar = AcikFormlar(Of FrmCariKart)()
            Try
                Assert.Contains(Kartlar, Function(k) k.txtsatkod.Text = "MT1" AndAlso k.Text = "Cari Kartı")
                Assert.Contains(Kartlar, Function(k) k.txtsatkod.Text = "" AndAlso k.Text = "Cari Kartı")
                Assert.Contains(Kartlar, Function(k) k.Text = "Potansiyel Müşteri Kartı")
            Finally
                ' Disposed in Finally, because the cards stay open after the request form closes.
                Kartlar.ForEach(Sub(k) k.Dispose())
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TeklifOlustur_TeklifModulunuMusteriyleAcar()
        Using Frm = Talep()
            Frm.txtcarkod.Text = "MT1"
            Tus(Frm.txtcarkod, Keys.Enter)
            Frm.btnTeklif.PerformClick()
            ' Single requires exactly one offer form, which must show the customer code and its
            ' card type.
            Dim Teklif = AcikFormlar(Of ObredexTeklif.FrmTeklif)().Single
            Try
                Assert.Contains("Cari: MT1 (Kayıtlı)", Yazilar(Teklif))
            Finally
                Teklif.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MailGonder_AdresVarkenPostaProgramiIcinSistemeVerirYoksaUyarir()
        Using Frm = Talep()
            ' Saved first so that MT1's e-mail address is on the form.
            Kaydet(Frm, "MT1", "fiyat gönderilecek")
            ' The mailto: goes to the system's mail program; this machine has none, so the system's answer is shown.
            Using D As New Diyalog(DialogResult.OK)
                Frm.BarButtonItem7.PerformClick()
                Assert.DoesNotContain("Lütfen E-Posta Adresi Giriniz ...", D.Metinler)
            End Using
            ' With the e-mail cleared, the same button gives the warning instead.
            Frm.txteposta.Text = ""
            Using D As New Diyalog(DialogResult.OK)
                Frm.BarButtonItem7.PerformClick()
                Assert.Equal({"Lütfen E-Posta Adresi Giriniz ..."}, D.Metinler)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Dokuman_TalebinKlasorundeKlasorVeDosyaAcarYenidenAdlandirirKopyalarSiler()
        Using Frm = Talep()
            Dim RefNo = Kaydet(Frm, "MT2", "dokümanlı talep")
            ' The document root for a saved request is Talep\<reference number>, in the folder of
            ' the layout path.
            Dim Kok = Frm.txtyol.Text
            Frm.XtraTabControl1.SelectedTabPage = Frm.XtraTabPage3
            Assert.Equal(Path.Combine(Path.GetDirectoryName(Islemler.LayoutPath), "Talep", RefNo.ToString), Kok)
            Assert.Same(Frm.ContextMenuStrip1, Frm.GridControl1.ContextMenuStrip)
            ' Two text files, a folder and a spreadsheet; the second text file is named with "
            ' (2)" rather than overwriting the first.
            Frm.btntxt.PerformClick()
            Frm.btntxt.PerformClick()
            Frm.btnnewfolder.PerformClick()
            Frm.btnxlsx.PerformClick()
            Dim Adlar = Function() Enumerable.Range(0, Frm.GridView1.DataRowCount).Select(Function(h) CStr(Frm.GridView1.GetRowCellValue(h, "name"))).ToArray
            ' The folder is listed before the files. The file names are sorted here because their
            ' order in the grid is not asserted.
            Assert.Equal("Yeni Klasör", Adlar()(0))
            Assert.Equal({"Yeni Belge.xlsx", "Yeni Metin Belgesi (2).txt", "Yeni Metin Belgesi.txt"}, Adlar().Skip(1).OrderBy(Function(a) a).ToArray)

            Odakla(Frm.GridView1, "name", "Yeni Metin Belgesi.txt")
            Using New Diyalog(CType(Sub(f As Form)
                                        ' The rename window's first TextBox takes the new name.
                                        f.Controls.OfType(Of TextBox).First.Text = "Teklif.txt"
                                        f.DialogResult = DialogResult.OK
                                    End Sub, Action(Of Form)))
                Frm.btnrename.PerformClick()
            End Using
            Assert.True(File.Exists(Path.Combine(Kok, "Teklif.txt")))

            Odakla(Frm.GridView1, "name", "Yeni Klasör")
            ' A double-click on a folder enters it; btnanaekran returns to the root.
            CiftTikla(Frm.GridControl1)
            Assert.Equal(Path.Combine(Kok, "Yeni Klasör"), Frm.txtyol.Text)
            Frm.btnanaekran.PerformClick()
            Assert.Equal(Kok, Frm.txtyol.Text)
            Odakla(Frm.GridView1, "name", "Yeni Belge.xlsx")
            ' Yes confirms the delete; the file must disappear from disk and from the grid.
            Using New Diyalog(DialogResult.Yes)
                Frm.btndelete.PerformClick()
            End Using
            Assert.False(File.Exists(Path.Combine(Kok, "Yeni Belge.xlsx")))
            Assert.DoesNotContain("Yeni Belge.xlsx", Adlar())

            ' A file goes to the system's program for its type (none on this machine, which says so); the folder stays.
            Odakla(Frm.GridView1, "name", "Teklif.txt")
            Using New Diyalog(DialogResult.OK)
                CiftTikla(Frm.GridControl1)
            End Using
            Assert.Equal(Kok, Frm.txtyol.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Klasoryukle_OnceKlasorleriSonraDosyalariKBVeSimgeyleListeler()
        ' A folder with a fresh GUID in its name, so each run lists only what this test writes.
        Dim Klasor = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "dortanex-klasor-" & Guid.NewGuid.ToString("N"))).FullName
        ' 3072 zero bytes, which klasoryukle must report as 3 in boyut (3072 / 1024).
        File.WriteAllBytes(Path.Combine(Klasor, "a.bin"), New Byte(3071) {})
        Directory.CreateDirectory(Path.Combine(Klasor, "z"))
        Dim dt = klasoryukle(Klasor)
        ' The folder comes first even though "z" sorts after "a.bin", because folders come before
        ' files.
        Assert.Equal({"z", "a.bin"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("name"))).ToArray)
        ' A folder's size is 0.
        Assert.Equal({0D, 3D}, dt.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("boyut"))).ToArray)
        Assert.Equal(".bin", dt.Rows(1)("uzanti"))
        ' Every row, folder or file, must carry an image in resim.
        Assert.All(dt.Rows.Cast(Of DataRow), Sub(r) Assert.IsAssignableFrom(Of Drawing.Image)(r("resim")))
    End Sub
End Class
