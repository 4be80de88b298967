' Stand-in for the ERP's invoice module (ObredexFaturaForms): the invoice window and the invoice type list the account screens open.
' Reads: SirketName..FATFISTIP: FATFTNO (int), FATFTKOD, FATFTACIKLAMA.
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums
Imports ObredexModules

Namespace ObredexFaturaForms

    Public Class FrmFatura
        Inherits FrmBelge

        Public Sub New()
            MyBase.New("Fatura")
        End Sub

        Public Sub YeniFatura(FisTipNo As Integer)
            Yaz("Yeni fatura, fiş tipi " & FisTipNo)
        End Sub

        Public Sub CariGetir(CarKod As String)
            Yaz("Cari: " & CarKod)
        End Sub

        Public Sub EskiFatura(RefNo As Integer)
            Yaz("Fatura, referans no " & RefNo)
        End Sub

        Public Sub Eski_Entegre(RefNo As Integer, Modul As Moduller)
            Yaz("Fatura, referans no " & RefNo & " (açan modül " & ModulAdi(Modul) & ")")
        End Sub

    End Class

    Public Class FrmFatFisTipList
        Inherits ObredexForms.FrmListSecim(Of ObredexForms.FisTipSonuc)

        Public Sub New()
            MyBase.New("Fatura Fiş Tipleri",
                       "SELECT FATFTNO, FATFTKOD, FATFTACIKLAMA FROM " & Islemler.SirketName & "..FATFISTIP WITH(NOLOCK) WHERE CAST(FATFTNO AS VARCHAR) + ' ' + FATFTKOD + ' ' + ISNULL(FATFTACIKLAMA,'') LIKE '%' + @ara + '%' ORDER BY FATFTNO")
            Kolon("FATFTNO", "Fiş Tip No")
            Kolon("FATFTKOD", "Fiş Kodu")
            Kolon("FATFTACIKLAMA", "Açıklama")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As ObredexForms.FisTipSonuc
            Return New ObredexForms.FisTipSonuc With {.FisTipNo = CInt(satir("FATFTNO")), .FisTipKod = satir("FATFTKOD").ToString.Trim, .FisTipAciklama = satir("FATFTACIKLAMA").ToString.Trim}
        End Function

    End Class

End Namespace
