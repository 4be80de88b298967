Imports ObredexCommon

<Collection("Sunucu")>
Public Class FrmListCarKartTests
    Private ReadOnly Sunucu As Sunucu
    ''' <summary>
    ''' Shared guard, set before the inserts, so the two cards and the log row are inserted once per
    ''' run and not once per test instance.
    ''' </summary>
    Private Shared Hazir As Boolean

    Public Sub New(sunucu As Sunucu)
        Me.Sunucu = sunucu
        If Hazir Then Return
        Hazir = True
        ' LCK-1 carries totals of 100 debit and 40 credit with a balance of 60, which the search
        ' test reads back; LCK-2 has no totals.
        sunucu.Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARYETKILI, CARBORCTOP, CARALACAKTOP, CARBAKIYE, CARCALFLAG) VALUES ('LCK-1', 'Lck Anadolu Gıda', 'Ali', 100, 40, 60, 1)")
        sunucu.Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARYETKILI, CARCALFLAG) VALUES ('LCK-2', 'Lck Boğaziçi Ticaret', 'Veli', 1)")
        ' A company log row for LCK-1 with user 1 as creator and last editor; the search test
        ' expects the EKLEYEN column to show ADMIN for it.
        sunucu.Deger("INSERT INTO SIRKETLOG (SIRLOGMODUL, SIRLOGKONU, SIRLOGKYTTIPI, SIRLOGKYTKODU, SIRLOGILKKULKOD, SIRLOGILKTAR, SIRLOGSONKULKOD, SIRLOGSONTAR) VALUES (2, 1, 1, 'LCK-1', 1, '20260301', 1, '20260302')")
    End Sub

    Private Shared Function Liste(dialog As Boolean) As FrmListCarKart
        Dim Frm As New FrmListCarKart(dialog)
        If Not dialog Then Frm.Show()
        Return Frm
    End Function

    ''' <summary>
    ''' Reads CARKOD from each row the view shows after filtering, in view order, so filtered-out
    ''' cards are absent.
    ''' </summary>
    Private Shared Function Kodlar(frm As FrmListCarKart) As List(Of String)
        Return Enumerable.Range(0, frm.GridViewCariListesi.DataRowCount).Select(Function(h) frm.GridViewCariListesi.GetRowCellValue(h, "CARKOD").ToString).ToList
    End Function

    ''' <summary>
    ''' Calls the view's non-public ProcessGridKey through reflection, so Enter or Escape reaches
    ''' the grid's key handling without a real key press.
    ''' </summary>
    Private Shared Sub GridTus(view As DevExpress.XtraGrid.Views.Grid.GridView, tus As Keys)
        GetType(DevExpress.XtraGrid.Views.Grid.GridView).GetMethod("ProcessGridKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(view, {tus})
    End Sub

    <Fact>
    Public Sub Arama_YildizVeEnterIleSuzerBakiyeVeKayitSutunlariniGosterir()
        Using Frm = Liste(False)
            Assert.Contains("LCK-1", Kodlar(Frm))
            Assert.Contains("LCK-2", Kodlar(Frm))
            Frm.txtAra.Text = "lck*boğaz"
            ' Enter applies the search; the star-joined text must leave only LCK-2, whose title
            ' holds both parts.
            Tus(Frm.txtAra, Keys.Enter)
            Assert.Equal({"LCK-2"}, Kodlar(Frm))
            Frm.txtAra.Text = "lck-1"
            ' Here the Yenile button, not Enter, applies the new text.
            Frm.btnYenile.PerformClick()
            Assert.Equal({"LCK-1"}, Kodlar(Frm))
            Assert.True(Frm.colCARBAKIYE.Visible And Frm.colEKLEYEN.Visible)
            Assert.Equal(60D, CDec(Frm.GridViewCariListesi.GetRowCellValue(0, "CARBAKIYE")))
            Assert.Equal("ADMIN", Frm.GridViewCariListesi.GetRowCellDisplayText(0, "EKLEYEN"))
            ' The editor's first button clears the text, and the full list must come back.
            Frm.txtAra.PerformClick(Frm.txtAra.Properties.Buttons(0))
            Assert.Equal("", Frm.txtAra.Text)
            Assert.Contains("LCK-2", Kodlar(Frm))
        End Using
    End Sub

    <Fact>
    Public Sub Yetkiler_BakiyeKayitVeListeHakkinaGoreGosterir()
        Dim Kod = Islemler.KulInfo.KULYETKIKOD
        ' Removes rights 5, 9 and 10 of module 2 for the logged-in user's permission code. The
        ' Finally block inserts the same three rows again, so later tests keep them.
        Sunucu.Deger("DELETE FROM DNMASTER..TYETKI WHERE YETKIKOD=@p0 AND YETKIMODUL=2 AND YETKINO IN (5, 9, 10)", Kod)
        Try
            ' The answerer is created before the list because the missing-right message appears
            ' while the list opens.
            Using D As New Diyalog(DialogResult.OK), Frm = Liste(False)
                Assert.Equal({"Bu İşlem İçin Yetkiniz Bulunmamaktadır ..."}, D.Metinler)
                ' Without these rights the list stays empty, the balance column is hidden and kept
                ' out of the column chooser, the adder column is hidden, and the statement button
                ' never shows.
                Assert.Equal(0, Frm.GridViewCariListesi.DataRowCount)
                Assert.False(Frm.colCARBAKIYE.Visible Or Frm.colCARBAKIYE.OptionsColumn.ShowInCustomizationForm Or Frm.colEKLEYEN.Visible)
                Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Never, Frm.btnHesapEkstresi.Visibility)
            End Using
        Finally
            For Each No In {5, 9, 10}
                Sunucu.Deger("INSERT INTO DNMASTER..TYETKI (YETKIKOD, YETKIMODUL, YETKINO) VALUES (@p0, 2, @p1)", Kod, No)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub Secici_EnterVeCiftTiklaCariyiGeriVerir()
        ' The picker runs twice: once closed with Enter on the grid and once with a double-click.
        For Each Tusla In {True, False}
            Using Frm = Liste(True), D As New Diyalog(CType(Sub(f As Form)
                                                           Frm.txtAra.Text = "LCK-2"
                                                           Tus(Frm.txtAra, Keys.Enter)
                                                           If Tusla Then GridTus(Frm.GridViewCariListesi, Keys.Enter) Else CiftTikla(Frm.GridControl1)
                                                       End Sub, Action(Of Form)))
                Assert.Equal(DialogResult.OK, Frm.ShowDialog())
                ' In picker mode Bar2 is hidden.
                Assert.False(Frm.Bar2.Visible)
                Assert.Equal("LCK-2", Frm.Result(0).CarKod)
                Assert.Equal("Lck Boğaziçi Ticaret", Frm.Result(0).Unvan1)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub CiftTiklaVeDuzenle_KartiAcar()
        Using Frm = Liste(False)
            ' Both the double-click and Düzenle must open the focused card. Each pass gets its own
            ' answerer, which reads the card's code and title and then cancels it.
            For Each Ac In New Action() {Sub() CiftTikla(Frm.GridControl1), Sub() Frm.btnDuzenle.PerformClick()}
                Odakla(Frm.GridViewCariListesi, "CARKOD", "LCK-1")
                Dim Acilan As String = Nothing
                Using New Diyalog(CType(Sub(f As Form)
                                            Acilan = CType(f, FrmCariKart).txtsatkod.Text & " " & CType(f, FrmCariKart).txtsatunvan.Text
                                            Vazgec(f)
                                        End Sub, Action(Of Form)))
                    Ac()
                End Using
                Assert.Equal("LCK-1 Lck Anadolu Gıda", Acilan)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Yeni_BosKartAcar()
        Using Frm = Liste(False)
            Frm.btnYeni.PerformClick()
            ' Single requires exactly one card form to be open, so a card left open elsewhere
            ' would fail this test.
            Dim Kart = AcikFormlar(Of FrmCariKart).Single
            Assert.Equal("", Kart.txtsatunvan.Text)
            Kart.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub HesapEkstresi_OdaktakiCarininEkstresiniAcar()
        Using Frm = Liste(False)
            Odakla(Frm.GridViewCariListesi, "CARKOD", "LCK-2")
            Frm.btnHesapEkstresi.PerformClick()
            ' The statement opens non-modal with the focused card's code and title filled in, and
            ' it is disposed by hand.
            Dim Ekstre = AcikFormlar(Of FrmRprCarEkstre).Single
            Assert.Equal("LCK-2", Ekstre.txtCarKod.Text)
            Assert.Equal("Lck Boğaziçi Ticaret", Ekstre.txtCarUnvan.Text)
            Ekstre.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub DisaVer_ListeyiAktarimaVerirEscKapatirCrmGizli()
        Using Frm = Liste(False), D As New Diyalog(DialogResult.Cancel)
            Frm.btnDisaVer.PerformClick()
            Assert.Equal({"Dışa Aktar - Müşteri Listesi"}, D.Metinler)
            ' The activity button never shows in this setup.
            Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Never, Frm.btnYeniAktivite.Visibility)
            ' Escape on the grid must hide the list.
            GridTus(Frm.GridViewCariListesi, Keys.Escape)
            Assert.False(Frm.Visible)
        End Using
    End Sub
End Class
