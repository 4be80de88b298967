Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

''' <summary>
''' The xUnit collection runs its classes one after another and hands them the shared Sunucu
''' fixture, so these tests and the other classes in the collection work on one database and never
''' at the same time.
''' </summary>
<Collection("Sunucu")>
Public Class FrmMusteriTeknikNotTests
    Private ReadOnly Sunucu As Sunucu
    ''' <summary>
    ''' xUnit builds a new instance for every test, so this shared flag is what keeps the seeding
    ''' below to the first construction only.
    ''' </summary>
    Private Shared Hazir As Boolean

    Public Sub New(sunucu As Sunucu)
        Me.Sunucu = sunucu
        ' Later instances just keep the fixture, and what earlier tests saved stays in the
        ' database.
        If Hazir Then Return
        Hazir = True
        ' TN3 is opened by several tests, so those tests compare note counts before and after
        ' instead of expecting a fixed number.
        For Each Kod In {"TN1", "TN2", "TN3"}
            Cari(sunucu, Kod)
        Next
    End Sub

    ''' <summary>Opens the account's card and, from it, the note window as the card's "Yeni Not" does.</summary>
    Private Function NotAc(kart As FrmCariKart, kod As String) As FrmMusteriTeknikNot
        ' The card is loaded with the existing account and shown before its button is clicked, so
        ' the click runs as it would on screen.
        kart.Eski_carkart(kod)
        kart.Show()
        kart.btnYeniTeknikNot.PerformClick()
        ' The click does not hand back the window it opens, so the newest open note window is
        ' taken as the one just created.
        Return AcikFormlar(Of FrmMusteriTeknikNot)().Last
    End Function

    Private Sub Kaydet(frm As FrmMusteriTeknikNot, bolum As String, notu As String)
        frm.txtbolum.SelectedItem = bolum
        frm.txtnot.Text = notu
        ' Yes and OK answer, in that order, the dialogs the save button raises.
        Using New Diyalog(DialogResult.Yes, DialogResult.OK)
            frm.BarButtonItem1.PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' This returns Object, so callers can compare it directly and subtract from it (Once - 1).
    ''' </summary>
    Private Function Notlar(kod As String) As Object
        Return Sunucu.Deger("SELECT COUNT(*) FROM CARDETAY WHERE CARDETKOD=@p0", kod)
    End Function

    <Fact>
    Public Sub YeniNot_KarttanAcilirBolumVeNotlaKaydedilirListelenir()
        Using Kart As New FrmCariKart(Moduller.Cari, FrmCariKart.PotType.Musteri), Frm = NotAc(Kart, "TN1")
            ' The note window's header must show the code and the title of the card it was opened
            ' from.
            Assert.Equal({"TN1", Unvan("TN1")}, {Frm.TextEdit1.Text, Frm.TextEdit2.Text})
            Kaydet(Frm, "Kalite", "3.1 sertifika istenir")
            ' The saved row is found by code and note text, and its section column must hold the
            ' chosen section.
            Assert.Equal("Kalite", Sunucu.Deger("SELECT CARDETBOLUM FROM CARDETAY WHERE CARDETKOD='TN1' AND CARDETNOT='3.1 sertifika istenir'"))
            Assert.Equal(1, Frm.GridView1.DataRowCount)
        End Using
    End Sub

    <Fact>
    Public Sub Kaydet_BolumVeNotZorunlu()
        Using Kart As New FrmCariKart(Moduller.Cari, FrmCariKart.PotType.Musteri), Frm = NotAc(Kart, "TN3")
            Dim Once = Notlar("TN3")
            ' Only the note is filled, so the section check fires; the single OK answers that one
            ' message.
            Frm.txtnot.Text = "bölümsüz"
            Using D As New Diyalog(DialogResult.OK)
                Frm.BarButtonItem1.PerformClick()
                Assert.Equal({"Lütfen Bölüm Seçiniz ..."}, D.Metinler)
            End Using
            Frm.txtbolum.SelectedItem = "Finans"
            ' Now the section is set and the note is empty, so the second check fires instead.
            Frm.txtnot.Text = ""
            Using D As New Diyalog(DialogResult.OK)
                Frm.BarButtonItem1.PerformClick()
                Assert.Equal({"Lütfen Not Girişi Yapınız ..."}, D.Metinler)
            End Using
            ' Neither refused save may write a row, so the count is the same as before both
            ' attempts.
            Assert.Equal(Once, Notlar("TN3"))
        End Using
    End Sub

    <Fact>
    Public Sub KaydetVeYeni_KaydedipEditoruBosaltir()
        Using Kart As New FrmCariKart(Moduller.Cari, FrmCariKart.PotType.Musteri), Frm = NotAc(Kart, "TN3")
            Frm.txtbolum.SelectedItem = "Satış"
            Frm.txtnot.Text = "kaydet ve yeni"
            Using New Diyalog(DialogResult.Yes, DialogResult.OK)
                Frm.btnKaydetYeni.PerformClick()
            End Using
            Assert.Equal(1, Sunucu.Deger("SELECT COUNT(*) FROM CARDETAY WHERE CARDETKOD='TN3' AND CARDETNOT='kaydet ve yeni'"))
            ' After "save and new" the sequence number and note are empty and the section has no
            ' selection (-1); CObj boxes the index so it can sit in an array with the strings.
            Assert.Equal({"", "", -1}, {Frm.txtsirano.Text, Frm.txtnot.Text, CObj(Frm.txtbolum.SelectedIndex)})
        End Using
    End Sub

    <Fact>
    Public Sub Duzenle_KartinListesindeCiftTiklananNotAcilirDegistirilir()
        Using Kart As New FrmCariKart(Moduller.Cari, FrmCariKart.PotType.Musteri)
            Using Ilk = NotAc(Kart, "TN1")
                Kaydet(Ilk, "Proje", "düzenlenecek")
            End Using
            Kart.btnTeknikNotYenile.PerformClick()
            Odakla(Kart.GridViewTeknikNot, "CARDETNOT", "düzenlenecek")
            ' Double-clicking the focused note in the card's list opens it for editing in a new
            ' note window.
            CiftTikla(Kart.GridControl7)
            Using Frm = AcikFormlar(Of FrmMusteriTeknikNot)().Last
                Assert.Equal({"Proje", "düzenlenecek"}, {Frm.txtbolum.Text, Frm.txtnot.Text})
                ' The sequence number is kept so the check after saving finds the same row; its
                ' changed text proves the note was updated, not added again.
                Dim SiraNo = Frm.txtsirano.Text
                Kaydet(Frm, "Sevkiyat", "düzenlendi")
                Assert.Equal("düzenlendi", Sunucu.Deger("SELECT CARDETNOT FROM CARDETAY WHERE CARDETKOD='TN1' AND CARDETSIRANO=@p0", CInt(SiraNo)))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Sil_OnaylananNotuSiler()
        Using Kart As New FrmCariKart(Moduller.Cari, FrmCariKart.PotType.Musteri), Frm = NotAc(Kart, "TN2")
            Kaydet(Frm, "Planlama", "silinecek")
            Dim Once = Notlar("TN2")
            Odakla(Frm.GridView1, "CARDETNOT", "silinecek")
            ' Double-clicking the note in the window's own grid loads it, which must enable and
            ' show the delete button.
            CiftTikla(Frm.GridControl1)
            Assert.True(Frm.btnsil.Enabled And Frm.btnsil.Visibility = DevExpress.XtraBars.BarItemVisibility.Always)
            Using New Diyalog(DialogResult.Yes)
                Frm.btnsil.PerformClick()
            End Using
            Assert.Equal(Once - 1, Notlar("TN2"))
            Assert.Equal(0, Sunucu.Deger("SELECT COUNT(*) FROM CARDETAY WHERE CARDETNOT='silinecek'"))
            Assert.False(Frm.btnsil.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Kapat_KaydedilmemisNotVarkenSorarKaydedilinceSormaz()
        Using Kart As New FrmCariKart(Moduller.Cari, FrmCariKart.PotType.Musteri), Frm = NotAc(Kart, "TN3")
            Frm.txtnot.Text = "yarım"
            Using D As New Diyalog(DialogResult.No)
                ' The unsaved note raises one question on close, and answering No keeps the window
                ' open.
                Frm.BarButtonItem5.PerformClick()
                Assert.Single(D.Metinler)
            End Using
            Assert.True(Frm.Visible)
            Kaydet(Frm, "Finans", "tamamlandı")
            ' After saving, closing asks nothing (no answers queued, none expected) and the window
            ' is disposed.
            Using D As New Diyalog()
                Frm.BarButtonItem5.PerformClick()
                Assert.Empty(D.Metinler)
            End Using
            Assert.True(Frm.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub Yeni_KaydedilmemisNotVarkenSorarVeOnaydaBosaltir()
        Using Kart As New FrmCariKart(Moduller.Cari, FrmCariKart.PotType.Musteri), Frm = NotAc(Kart, "TN3")
            Frm.txtnot.Text = "vazgeçilecek"
            Using D As New Diyalog(DialogResult.Yes)
                ' The unsaved note raises one question on "new", and Yes empties the editor.
                Frm.BarButtonItem3.PerformClick()
                Assert.Single(D.Metinler)
            End Using
            Assert.Equal("", Frm.txtnot.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Ac_UnvaniOlmayanKodIcinBosUnvanlaAcilir()
        ' The window is opened directly with a code that has no account row, so the title shown
        ' next to the code is empty.
        Using Frm As New FrmMusteriTeknikNot("TN-KAYITSIZ", 0, Moduller.Cari)
            Assert.Equal({"TN-KAYITSIZ", ""}, {Frm.TextEdit1.Text, Frm.TextEdit2.Text})
        End Using
    End Sub
End Class
