' Stand-in for the ERP's waybill module (ObredexIrsaliyeForms): the waybill window and the waybill type list the account screens open.
' Reads: SirketName..IRSFISTIP: IRSFTNO (int), IRSFTKOD, IRSFTACIKLAMA.
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums
Imports ObredexForms
Imports ObredexModules

Namespace ObredexIrsaliyeForms

    Public Class FrmIrsaliye
        Inherits FrmBelge

        Public Sub New()
            MyBase.New("İrsaliye")
        End Sub

        Public Sub yeni_irsaliye(FisTipNo As Integer)
            Yaz("Yeni irsaliye, fiş tipi " & FisTipNo)
        End Sub

        Public Sub irsaliye_carigetir(CarKod As String)
            Yaz("Cari: " & CarKod)
        End Sub

        Public Sub eski_irsaliye(RefNo As Integer)
            Yaz("İrsaliye, referans no " & RefNo)
        End Sub

        Public Sub Eski_Entegre(RefNo As Integer, Modul As Moduller)
            Yaz("İrsaliye, referans no " & RefNo & " (açan modül " & ModulAdi(Modul) & ")")
        End Sub

    End Class

    Public Class FrmIrsFisTipList
        Inherits FrmListSecim(Of FisTipSonuc)

        Public Sub New()
            MyBase.New("İrsaliye Fiş Tipleri",
                       "SELECT IRSFTNO, IRSFTKOD, IRSFTACIKLAMA FROM " & Islemler.SirketName & "..IRSFISTIP WITH(NOLOCK) WHERE CAST(IRSFTNO AS VARCHAR) + ' ' + IRSFTKOD + ' ' + ISNULL(IRSFTACIKLAMA,'') LIKE '%' + @ara + '%' ORDER BY IRSFTNO")
            Kolon("IRSFTNO", "Fiş Tip No")
            Kolon("IRSFTKOD", "Fiş Kodu")
            Kolon("IRSFTACIKLAMA", "Açıklama")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As FisTipSonuc
            Return New FisTipSonuc With {.FisTipNo = CInt(satir("IRSFTNO")), .FisTipKod = satir("IRSFTKOD").ToString.Trim, .FisTipAciklama = satir("IRSFTACIKLAMA").ToString.Trim}
        End Function

    End Class

End Namespace
