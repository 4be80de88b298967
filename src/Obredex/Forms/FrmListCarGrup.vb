' Reads: SirketName..CARGRUP: CARGRPKOD, CARGRPACIKLAMA.
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>Account groups.</summary>
    Public Class FrmListCarGrup
        Inherits FrmListSecim(Of CarGrupSonuc)

        Public Sub New()
            ' Code and description are joined with a space, so one search can span both; "A1 Top"
            ' matches code A1 whose description starts with Top.
            MyBase.New("Cari Grupları",
                       "SELECT CARGRPKOD, CARGRPACIKLAMA FROM " & Islemler.SirketName & "..CARGRUP WITH(NOLOCK) WHERE CARGRPKOD + ' ' + ISNULL(CARGRPACIKLAMA,'') LIKE '%' + @ara + '%' ORDER BY CARGRPKOD")
            Kolon("CARGRPKOD", "Grup Kodu")
            Kolon("CARGRPACIKLAMA", "Açıklama")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As CarGrupSonuc
            ' Both values are trimmed, so trailing spaces stored in the table never reach the
            ' caller.
            Return New CarGrupSonuc With {.GrpKod = satir("CARGRPKOD").ToString.Trim, .Aciklama = satir("CARGRPACIKLAMA").ToString.Trim}
        End Function

    End Class

    Public Class CarGrupSonuc
        Public Property GrpKod As String
        Public Property Aciklama As String
    End Class

End Namespace
