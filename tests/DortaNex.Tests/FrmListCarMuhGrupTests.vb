''' <summary>
''' Tests the accounting-group list: the constructor seeds three groups once per run, text set in
''' txtAra narrows the grid with no key press, and Enter or a double-click in a modal run returns
''' the focused group through Result. MG-3 has CMGISLEMNO 1 and is excluded from both asserted
''' lists, so the tests expect only groups with 0 to be listed. Export is started through
''' BaslikButonu, which FrmListNCarKartTests shares for pressing a group's header button, and Escape
''' on the grid hides the list.
''' </summary>
<Collection("Sunucu")>
Public Class FrmListCarMuhGrupTests
    Private Shared Hazir As Boolean

    Public Sub New(sunucu As Sunucu)
        If Hazir Then Return
        Hazir = True
        sunucu.Deger("INSERT INTO CARMUHGRUP (CMGGRUPKOD, CMGGRUPADI, CMGISLEMNO) VALUES ('MG-1', 'Yurt İçi Müşteriler', 0)")
        sunucu.Deger("INSERT INTO CARMUHGRUP (CMGGRUPKOD, CMGGRUPADI, CMGISLEMNO) VALUES ('MG-2', 'Yurt Dışı Müşteriler', 0)")
        sunucu.Deger("INSERT INTO CARMUHGRUP (CMGGRUPKOD, CMGGRUPADI, CMGISLEMNO) VALUES ('MG-3', 'Yurt Dışı İşlem', 1)")
    End Sub

    Private Shared Function Kodlar(frm As FrmListCarMuhGrup) As List(Of String)
        Return Enumerable.Range(0, frm.GridView1.DataRowCount).Select(Function(h) frm.GridView1.GetRowCellValue(h, "CMGGRUPKOD").ToString).ToList
    End Function

    Private Shared Sub GridTus(view As DevExpress.XtraGrid.Views.Grid.GridView, tus As Keys)
        GetType(DevExpress.XtraGrid.Views.Grid.GridView).GetMethod("ProcessGridKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(view, {tus})
    End Sub

    <Fact>
    Public Sub AramaVeSecim_EnterVeCiftTiklaGrubuGeriVerir()
        For Each Tusla In {True, False}
            Using Frm As New FrmListCarMuhGrup, D As New Diyalog(CType(Sub(f As Form)
                                                                         Frm.txtAra.Text = "MG-*dış"
                                                                         Assert.Equal({"MG-2"}, Kodlar(Frm))
                                                                         If Tusla Then GridTus(Frm.GridView1, Keys.Enter) Else CiftTikla(Frm.GridControl1)
                                                                     End Sub, Action(Of Form)))
                Assert.Equal(DialogResult.OK, Frm.ShowDialog())
                Assert.Equal("MG-2", Frm.Result.Single.Kod)
                Assert.Equal("Yurt Dışı Müşteriler", Frm.Result(0).Adi)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub DisaVer_ListeyiAktarimaVerirEscKapatir()
        Using Frm As New FrmListCarMuhGrup, D As New Diyalog(DialogResult.Cancel)
            Frm.Show()
            Frm.txtAra.Text = "MG-"
            Assert.Equal({"MG-1", "MG-2"}, Kodlar(Frm))
            FrmListNCarKartTests.BaslikButonu(Frm.GroupControl2)
            Assert.Equal({"Dışa Aktar - " & Frm.Text}, D.Metinler)
            GridTus(Frm.GridView1, Keys.Escape)
            Assert.False(Frm.Visible)
        End Using
    End Sub
End Class
