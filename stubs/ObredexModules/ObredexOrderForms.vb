' Stand-in for the ERP's order module (ObredexOrderForms): the order type list and the order window the account card opens.
' Reads: SirketName..SIPFISTIP: SIPFTNO (int), SIPFTKOD, SIPFTACIKLAMA, SIPFTGCFLAG (1 purchase, 2 sales).
Imports ObredexCommon
Imports ObredexForms
Imports ObredexModules

Namespace ObredexOrderForms

    ''' <summary>The order types of one direction (1 purchase, 2 sales).</summary>
    Public Class FrmSipFisTipList
        Inherits FrmListSecim(Of FisTipSonuc)

        Public Sub New(GcFlag As Integer, Kullanim As Integer)
            MyBase.New(If(GcFlag = 1, "Alış Sipariş Fiş Tipleri", "Satış Sipariş Fiş Tipleri"),
                       "SELECT SIPFTNO, SIPFTKOD, SIPFTACIKLAMA FROM " & Islemler.SirketName & "..SIPFISTIP WITH(NOLOCK) WHERE SIPFTGCFLAG=@GcFlag AND CAST(SIPFTNO AS VARCHAR) + ' ' + SIPFTKOD + ' ' + ISNULL(SIPFTACIKLAMA,'') LIKE '%' + @ara + '%' ORDER BY SIPFTNO")
            Parametreler("@GcFlag") = GcFlag
            Kolon("SIPFTNO", "Fiş Tip No")
            Kolon("SIPFTKOD", "Fiş Kodu")
            Kolon("SIPFTACIKLAMA", "Açıklama")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As FisTipSonuc
            Return New FisTipSonuc With {.FisTipNo = CInt(satir("SIPFTNO")), .FisTipKod = satir("SIPFTKOD").ToString.Trim, .FisTipAciklama = satir("SIPFTACIKLAMA").ToString.Trim}
        End Function

    End Class

    Public Class FrmSiparis
        Inherits FrmBelge

        Public Sub New()
            MyBase.New("Sipariş")
        End Sub

        Public Sub Yeni(FisTipNo As Integer)
            Yaz("Yeni sipariş, fiş tipi " & FisTipNo)
        End Sub

        Public Sub Eski(RefNo As Integer)
            Yaz("Sipariş, referans no " & RefNo)
        End Sub

        Public Sub Carigetir_teklif(CarKod As String, Durum As String)
            Yaz("Cari: " & CarKod & If(Durum <> "", " (" & Durum & ")", ""))
        End Sub

    End Class

End Namespace
