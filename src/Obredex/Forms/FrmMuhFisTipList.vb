' Reads: SirketName..MUHFISTIP: MUHFTNO (int), MUHFTKOD, MUHFTACIKLAMA.
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>Ledger (accounting) voucher types.</summary>
    Public Class FrmMuhFisTipList
        Inherits FrmListSecim(Of FisTipSonuc)

        Public Sub New()
            ' The search matches the type number, code and description joined by spaces. For
            ' example, '2' finds types 2, 12 or 20, and a code fragment finds any type whose code
            ' or description contains it. A NULL description counts as empty, and rows are sorted
            ' by type number.
            MyBase.New("Muhasebe Fiş Tipleri",
                       "SELECT MUHFTNO, MUHFTKOD, MUHFTACIKLAMA FROM " & Islemler.SirketName & "..MUHFISTIP WITH(NOLOCK) WHERE CAST(MUHFTNO AS VARCHAR) + ' ' + MUHFTKOD + ' ' + ISNULL(MUHFTACIKLAMA,'') LIKE '%' + @ara + '%' ORDER BY MUHFTNO")
            Kolon("MUHFTNO", "Fiş Tip No")
            Kolon("MUHFTKOD", "Fiş Kodu")
            Kolon("MUHFTACIKLAMA", "Açıklama")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As FisTipSonuc
            ' CInt turns MUHFTNO into the number, so a value that is not numeric, or is null,
            ' throws here. Code and description are trimmed of surrounding spaces.
            Return New FisTipSonuc With {.FisTipNo = CInt(satir("MUHFTNO")), .FisTipKod = satir("MUHFTKOD").ToString.Trim, .FisTipAciklama = satir("MUHFTACIKLAMA").ToString.Trim}
        End Function

    End Class

    ''' <summary>
    ''' The chosen voucher type: its number, code and description.
    ''' </summary>
    Public Class FisTipSonuc
        Public Property FisTipNo As Integer
        Public Property FisTipKod As String
        Public Property FisTipAciklama As String
    End Class

End Namespace
