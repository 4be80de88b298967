''' <summary>
''' Tests the second customer list, which reads TBLCASABIT: the constructor seeds two rows once per
''' run, every change to txtAra filters at once, Enter or a double-click in a modal run returns the
''' row through Result, and the group's header button starts export. BaslikButonu is Friend Shared,
''' and FrmListCarMuhGrupTests uses it for the same header-button export.
''' </summary>
<Collection("Sunucu")>
Public Class FrmListNCarKartTests
    ''' <summary>
    ''' Shared guard, set before the inserts, so seeding happens once per run.
    ''' </summary>
    Private Shared Hazir As Boolean

    Public Sub New(sunucu As Sunucu)
        If Hazir Then Return
        Hazir = True
        ' The name and city go in as parameters, spelled differently from the Turkish-letter text
        ' the search test expects the list to show.
        sunucu.Deger("INSERT INTO TBLCASABIT (CARI_KOD, CARI_ISIM, CARI_IL, VERGI_NUMARASI) VALUES ('NCK-1', @p0, @p1, '123')", "Þahin Ýnþaat", "Ýstanbul")
        sunucu.Deger("INSERT INTO TBLCASABIT (CARI_KOD, CARI_ISIM) VALUES ('NCK-2', 'Kara Ltd')")
    End Sub

    Private Shared Function Kodlar(frm As FrmListNCarKart) As List(Of String)
        Return Enumerable.Range(0, frm.GridView1.DataRowCount).Select(Function(h) frm.GridView1.GetRowCellValue(h, "CARI_KOD").ToString).ToList
    End Function

    ''' <summary>Presses a group's header button (its custom header buttons are the caption buttons).</summary>
    Friend Shared Sub BaslikButonu(grup As DevExpress.XtraEditors.GroupControl)
        ' The header button is the first child whose Tag is an IBaseButton; First throws if there
        ' is none. OnClick is raised on it through reflection.
        Dim Buton = grup.Controls.Cast(Of Control).First(Function(c) TypeOf c.Tag Is DevExpress.XtraEditors.ButtonPanel.IBaseButton)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Buton, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Arama_HerDegisimdeSuzerTurkceHarfleGosterir()
        Using Frm As New FrmListNCarKart(False)
            Frm.Show()
            Assert.Contains("NCK-2", Kodlar(Frm))
            ' There is no Enter here, because each change of text filters the grid at once.
            Frm.txtAra.Text = "nck*ahin"
            Assert.Equal({"NCK-1"}, Kodlar(Frm))
            Assert.Equal("Şahin İnşaat", Frm.GridView1.GetRowCellValue(0, "CARI_ISIM"))
            Assert.Equal("İstanbul", Frm.GridView1.GetRowCellValue(0, "CARI_IL"))
            Frm.txtAra.Text = "kara"
            Assert.Equal({"NCK-2"}, Kodlar(Frm))
            ' The first editor button clears the search and brings back every row.
            Frm.txtAra.PerformClick(Frm.txtAra.Properties.Buttons(0))
            Assert.Equal("", Frm.txtAra.Text)
            Assert.Contains("NCK-1", Kodlar(Frm))
        End Using
    End Sub

    <Fact>
    Public Sub Secici_EnterVeCiftTiklaSatiriGeriVerir()
        For Each Tusla In {True, False}
            Using Frm As New FrmListNCarKart(True), D As New Diyalog(CType(Sub(f As Form)
                                                                             Frm.txtAra.Text = "NCK-1"
                                                                             ' Enter goes to the grid control itself through Tus,
                                                                             ' not through GridTus as in the other lists.
                                                                             If Tusla Then Tus(Frm.GridControl1, Keys.Enter) Else CiftTikla(Frm.GridControl1)
                                                                         End Sub, Action(Of Form)))
                Assert.Equal(DialogResult.OK, Frm.ShowDialog())
                Assert.Equal("NCK-1", Frm.Result.Single.CARI_KOD)
                Assert.Equal("Şahin İnşaat", Frm.Result(0).CARI_ISIM)
                Assert.Equal("123", Frm.Result(0).VERGI_NUMARASI)
                ' CARI_TEL, which the seed leaves unset, must come back as an empty string.
                Assert.Equal("", Frm.Result(0).CARI_TEL)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub DisaVer_ListeyiAktarimaVerir()
        Using Frm As New FrmListNCarKart(False), D As New Diyalog(DialogResult.Cancel)
            Frm.Show()
            BaslikButonu(Frm.GroupControl2)
            Assert.Equal({"Dışa Aktar - " & Frm.Text}, D.Metinler)
        End Using
    End Sub
End Class
