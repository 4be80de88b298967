Imports ObredexCommon.Obredex.Enums

<Collection("Sunucu")>
Public Class FrmListCarAdresTests
    ''' <summary>
    ''' Shared flag so the seed rows below are inserted only once, even though xUnit builds a new
    ''' instance of this class, and runs this constructor, for every test.
    ''' </summary>
    Private Shared Hazir As Boolean

    Public Sub New(sunucu As Sunucu)
        If Hazir Then Return
        Hazir = True
        Cari(sunucu, "ADR-1")
        sunucu.Deger("INSERT INTO SIPFIS (SIPFISCARKOD, SIPFISADRES1, SIPFISIL, SIPFISILCE, SIPFISULKE) VALUES ('ADR-1', 'Liman Yolu 1', 'İzmir', 'Çiğli', 'Türkiye')")
        sunucu.Deger("INSERT INTO SIPFIS (SIPFISCARKOD, SIPFISADRES1, SIPFISIL, SIPFISILCE, SIPFISULKE) VALUES ('ADR-1', 'Liman Yolu 1', 'İzmir', 'Çiğli', 'Türkiye')")
        sunucu.Deger("INSERT INTO SIPFIS (SIPFISCARKOD) VALUES ('ADR-1')")
        sunucu.Deger("INSERT INTO IRSFIS (IRSFISCARKOD, IRSFISADRES1, IRSFISIL) VALUES ('ADR-1', 'Depo Sk. 3', 'Manisa')")
        sunucu.Deger("INSERT INTO FATFIS (FATFISCARKOD, FATFISADRES1, FATFISADRES2, FATFISIL, FATFISILCE, FATFISULKE) VALUES ('ADR-1', 'Fatura Sk. 2', 'Kat 4', 'Manisa', 'Yunusemre', 'Türkiye')")
        ' Belongs to a different account code, so it must never appear in the ADR-1 lists.
        sunucu.Deger("INSERT INTO FATFIS (FATFISCARKOD, FATFISADRES1) VALUES ('ADR-X', 'Başka Cari')")
        ' The two ADRESLER rows have ADRTIP 1 and 2. The second test expects them headed "Merkez"
        ' and "Sevkiyat" in the BASKOD column, in that order.
        sunucu.Deger("INSERT INTO ADRESLER (ADRMODUL, ADRKONU, ADRTIP, ADRKOD1, ADRITEMNO, ADRADRES1, ADRIL, ADRILCE, ADRULKE, ADRPOSTAKOD, ADRTEL1, ADRYETKILI) VALUES (2, 1, 1, 'ADR-1', 1, 'Atatürk Cd. 5', 'İzmir', 'Konak', 'Türkiye', '35210', '0232 111', 'Ali')")
        ' ADRITEMNO is 3 while ADRTIP is 2. The second test asserts that the picked result has
        ' ADRTIP 3.
        sunucu.Deger("INSERT INTO ADRESLER (ADRMODUL, ADRKONU, ADRTIP, ADRKOD1, ADRITEMNO, ADRADRES1, ADRIL, ADRILCE, ADRULKE, ADRPOSTAKOD, ADRTEL1, ADRYETKILI) VALUES (2, 1, 2, 'ADR-1', 3, 'Sanayi Sk. 9', 'İzmir', 'Bornova', 'Türkiye', '35100', '0232 222', 'Ayşe')")
    End Sub

    ''' <summary>
    ''' Returns one column's values for the view's data rows, from handle 0 to DataRowCount - 1, so
    ''' it reflects whatever filter is active.
    ''' </summary>
    Private Shared Function Adresler(v As DevExpress.XtraGrid.Views.Grid.GridView, alan As String) As List(Of String)
        Return Enumerable.Range(0, v.DataRowCount).Select(Function(h) v.GetRowCellValue(h, alan).ToString).ToList
    End Function

    <Fact>
    Public Sub OncekiAdresler_KaynagaGoreSuzulurCiftTiklaSecilir()
        ' The callback ignores its form argument and works on Frm directly. It must end by
        ' double-clicking, because ShowDialog is expected to return OK.
        Using Frm As New FrmListCarAdres("ADR-1", Moduller.Cari), D As New Diyalog(CType(Sub(f As Form)
                                                                                               Dim V = Frm.GridViewOncekiAdresler
                                                                                               Assert.Equal({"Tümü", "SİPARİŞ", "İRSALİYE", "FATURA"}, Frm.RadioGroup1.Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.RadioGroupItem).Select(Function(i) i.Description))
                                                                                               ' Rows from SIPFIS, IRSFIS and FATFIS all come back
                                                                                               ' under the SIPFISADRES1 column.
                                                                                               Assert.Equal({"Liman Yolu 1", "Depo Sk. 3", "Fatura Sk. 2"}, Adresler(V, "SIPFISADRES1"))
                                                                                               ' Index 3 is "FATURA", so only ADR-1's FATFIS row
                                                                                               ' should remain.
                                                                                               Frm.RadioGroup1.SelectedIndex = 3
                                                                                               Assert.Equal({"Fatura Sk. 2"}, Adresler(V, "SIPFISADRES1"))
                                                                                               ' Going back to "Tümü" must restore all three rows,
                                                                                               ' not keep the previous filter.
                                                                                               Frm.RadioGroup1.SelectedIndex = 0
                                                                                               Assert.Equal(3, V.DataRowCount)
                                                                                               Frm.RadioGroup1.SelectedIndex = 3
                                                                                               ' With the FATURA filter on, row 0 is the "Fatura
                                                                                               ' Sk. 2" row.
                                                                                               V.FocusedRowHandle = 0
                                                                                               CiftTikla(Frm.GridControl1)
                                                                                           End Sub, Action(Of Form)))
            Assert.Equal(DialogResult.OK, Frm.ShowDialog())
            Dim R = Frm.IResult
            ' FATFIS has no third address line, so ADRADRES3 is expected as an empty string. The
            ' other fields map straight from the FATFIS columns.
            Assert.Equal({"Fatura Sk. 2", "Kat 4", "", "Manisa", "Yunusemre", "Türkiye"}, {R.ADRADRES1, R.ADRADRES2, R.ADRADRES3, R.ADRIL, R.ADRILCE, R.ADRULKE})
        End Using
    End Sub

    <Fact>
    Public Sub CariAdresleri_BaslikliGelirCiftTiklaSecilir()
        Using Frm As New FrmListCarAdres("ADR-1", Moduller.Cari), D As New Diyalog(CType(Sub(f As Form)
                                                                                               Dim V = Frm.GridViewCariAdresler
                                                                                               Assert.Equal({"Merkez", "Sevkiyat"}, Adresler(V, "BASKOD"))
                                                                                               ' Row 1 is the "Sevkiyat" address, "Sanayi Sk. 9".
                                                                                               V.FocusedRowHandle = 1
                                                                                               CiftTikla(Frm.GridControl2)
                                                                                           End Sub, Action(Of Form)))
            Assert.Equal(DialogResult.OK, Frm.ShowDialog())
            Dim R = Frm.IResult
            Assert.Equal({"Sanayi Sk. 9", "İzmir", "Bornova", "Türkiye", "35100", "0232 222", "Ayşe"}, {R.ADRADRES1, R.ADRIL, R.ADRILCE, R.ADRULKE, R.ADRPOSTAKOD, R.ADRTEL1, R.ADRYETKILI})
            ' This equals the row's ADRITEMNO, not its ADRTIP of 2.
            Assert.Equal(3, R.ADRTIP)
        End Using
    End Sub
End Class
