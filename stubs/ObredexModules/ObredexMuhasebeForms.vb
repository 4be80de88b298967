' Stand-in for the ERP's accounting module (ObredexMuhasebeForms): the ledger account list, the ledger account card and the ledger voucher window the account screens open.
' Reads: SirketName..MUHHESAP: MUHKOD, MUHADI1.
Imports ObredexCommon
Imports ObredexForms
Imports ObredexModules

Namespace ObredexMuhasebeForms

    ''' <summary>Ledger accounts; the caller may put a code into txtkod to start the search with.</summary>
    Public Class FrmListMuhasebe
        Inherits FrmListSecim(Of MuhasebeSonuc)

        Public Sub New(_FormDialog As Boolean)
            MyBase.New("Muhasebe Hesapları",
                       "SELECT MUHKOD, MUHADI1 FROM " & Islemler.SirketName & "..MUHHESAP WITH(NOLOCK) WHERE MUHKOD + ' ' + ISNULL(MUHADI1,'') LIKE '%' + @ara + '%' ORDER BY MUHKOD")
            Kolon("MUHKOD", "Hesap Kodu")
            Kolon("MUHADI1", "Hesap Adı")
        End Sub

        Public ReadOnly Property txtkod As DevExpress.XtraEditors.TextEdit
            Get
                Return txtara
            End Get
        End Property

        Protected Overrides Function Sonuc(satir As DataRow) As MuhasebeSonuc
            Return New MuhasebeSonuc With {.HesKod = satir("MUHKOD").ToString.Trim}
        End Function

    End Class

    Public Class MuhasebeSonuc
        Public Property HesKod As String
    End Class

    Public Class FrmMuhasebeKarti
        Inherits FrmBelge

        Public txtmuhkod As New DevExpress.XtraEditors.TextEdit
        Public txtmuhadi1 As New DevExpress.XtraEditors.TextEdit

        Public Sub New()
            MyBase.New("Muhasebe Hesap Kartı")
            txtmuhadi1.Dock = DockStyle.Top
            txtmuhkod.Dock = DockStyle.Top
            Controls.Add(txtmuhadi1)
            Controls.Add(txtmuhkod)
        End Sub

        Public Sub YeniMuhasebeHesap()
            Yaz("Yeni muhasebe hesabı")
        End Sub

        Public Sub Eski_Hesap(MuhKod As String)
            txtmuhkod.Text = MuhKod
            Yaz("Muhasebe hesabı " & MuhKod)
        End Sub

    End Class

    Public Class FrmMuhasebeFis
        Inherits FrmBelge

        Public Sub New()
            MyBase.New("Muhasebe Fişi")
        End Sub

        Public Sub Eski(RefNo As Object)
            Yaz("Muhasebe fişi, referans no " & If(RefNo, "").ToString)
        End Sub

    End Class

End Namespace
