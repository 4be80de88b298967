' Reads: SirketName..MASMER: MASMERKOD, MASMERACIKLAMA.
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>Cost centres.</summary>
    Public Class FrmListMasMer
        Inherits FrmListSecim(Of MasMerSonuc)

        Public Sub New()
            ' The search runs over code and description together; ISNULL keeps cost centres
            ' without a description searchable by code.
            MyBase.New("Masraf Merkezleri",
                       "SELECT MASMERKOD, MASMERACIKLAMA FROM " & Islemler.SirketName & "..MASMER WITH(NOLOCK) WHERE MASMERKOD + ' ' + ISNULL(MASMERACIKLAMA,'') LIKE '%' + @ara + '%' ORDER BY MASMERKOD")
            Kolon("MASMERKOD", "Masraf Merkezi")
            Kolon("MASMERACIKLAMA", "Açıklama")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As MasMerSonuc
            ' Both values are trimmed, and a NULL description comes back as "", because
            ' DBNull.ToString is empty.
            Return New MasMerSonuc With {.MasMerKod = satir("MASMERKOD").ToString.Trim, .Aciklama = satir("MASMERACIKLAMA").ToString.Trim}
        End Function

    End Class

    Public Class MasMerSonuc
        Public Property MasMerKod As String
        Public Property Aciklama As String
    End Class

End Namespace
