' Stand-in for the ERP's stock module (ObredexStokForms): the stock list and the stock card the supplier tab of the account card opens.
' Reads: SirketName..STKKART: STKKOD, STKCINS, STKBRM.
Imports ObredexCommon
Imports ObredexForms
Imports ObredexModules

Namespace ObredexStokForms

    Public Class FrmListStk
        Inherits FrmListSecim(Of StokSonuc)

        Public Sub New(_FormDialog As Boolean)
            MyBase.New("Stok Kartları",
                       "SELECT STKKOD, STKCINS, STKBRM FROM " & Islemler.SirketName & "..STKKART WITH(NOLOCK) WHERE STKKOD + ' ' + ISNULL(STKCINS,'') LIKE '%' + @ara + '%' ORDER BY STKKOD")
            Kolon("STKKOD", "Stok Kodu")
            Kolon("STKCINS", "Stok Cinsi")
            Kolon("STKBRM", "Birim")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As StokSonuc
            Return New StokSonuc With {.StkKod = satir("STKKOD").ToString.Trim}
        End Function

    End Class

    Public Class StokSonuc
        Public Property StkKod As String
    End Class

    Public Class FrmStkKart
        Inherits FrmBelge

        Public tabStkkart As New DevExpress.XtraTab.XtraTabControl
        Public tabGenel As New DevExpress.XtraTab.XtraTabPage
        Public tabBaglantilar As New DevExpress.XtraTab.XtraTabPage

        Public Sub New()
            MyBase.New("Stok Kartı")
            tabGenel.Text = "Genel"
            tabBaglantilar.Text = "Bağlantılar"
            tabStkkart.TabPages.Add(tabGenel)
            tabStkkart.TabPages.Add(tabBaglantilar)
            tabStkkart.Dock = DockStyle.Bottom
            Controls.Add(tabStkkart)
        End Sub

        Public Sub Eski_stok(StkKod As String)
            Yaz("Stok kartı " & StkKod)
        End Sub

    End Class

End Namespace
