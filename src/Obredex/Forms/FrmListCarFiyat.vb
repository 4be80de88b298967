' Reads: SirketName..CARFIYAT: CARFIYNO (int), CARFIYACIKLAMA.
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>Account price lists.</summary>
    Public Class FrmListCarFiyat
        Inherits FrmListSecim(Of FiyatSonuc)

        Public Sub New()
            ' CARFIYNO is cast to text so the search matches numbers as well as descriptions;
            ' typing 12 finds lists 12 and 112. ISNULL keeps a NULL description from turning the
            ' whole string NULL and hiding the row.
            MyBase.New("Cari Fiyat Listeleri",
                       "SELECT CARFIYNO, CARFIYACIKLAMA FROM " & Islemler.SirketName & "..CARFIYAT WITH(NOLOCK) WHERE CAST(CARFIYNO AS VARCHAR) + ' ' + ISNULL(CARFIYACIKLAMA,'') LIKE '%' + @ara + '%' ORDER BY CARFIYNO")
            Kolon("CARFIYNO", "Fiyat No")
            Kolon("CARFIYACIKLAMA", "Açıklama")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As FiyatSonuc
            ' DBNull.ToString gives an empty string, so a NULL description comes back as "".
            Return New FiyatSonuc With {.FiyNo = CInt(satir("CARFIYNO")), .Aciklama = satir("CARFIYACIKLAMA").ToString.Trim}
        End Function

    End Class

    Public Class FiyatSonuc
        Public Property FiyNo As Integer
        Public Property Aciklama As String
    End Class

End Namespace
