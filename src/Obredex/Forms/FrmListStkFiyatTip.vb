' Reads: SirketName..STKFIYATTIP: STKFIYNO (int), STKFIYACIKLAMA.
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>Stock price types (buying / selling price numbers).</summary>
    Public Class FrmListStkFiyatTip
        Inherits FrmListSecim(Of FiyatSonuc)

        Public Sub New()
            ' The search text is bound as @ara and matched anywhere in the price number, a space
            ' and the description. For example, typing 3 finds price numbers 3 and 13 and any
            ' description containing 3. A NULL description counts as empty, and rows are sorted by
            ' number.
            MyBase.New("Stok Fiyat Tipleri",
                       "SELECT STKFIYNO, STKFIYACIKLAMA FROM " & Islemler.SirketName & "..STKFIYATTIP WITH(NOLOCK) WHERE CAST(STKFIYNO AS VARCHAR) + ' ' + ISNULL(STKFIYACIKLAMA,'') LIKE '%' + @ara + '%' ORDER BY STKFIYNO")
            Kolon("STKFIYNO", "Fiyat No")
            Kolon("STKFIYACIKLAMA", "Açıklama")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As FiyatSonuc
            ' Builds the result from a row of the query above. CInt turns STKFIYNO into the
            ' number, and the description is trimmed of surrounding spaces.
            Return New FiyatSonuc With {.FiyNo = CInt(satir("STKFIYNO")), .Aciklama = satir("STKFIYACIKLAMA").ToString.Trim}
        End Function

    End Class

End Namespace
