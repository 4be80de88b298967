' Reads: MasterName..DOVIZKOD: DOVKOD, DOVADI.
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>Currency codes.</summary>
    Public Class FrmListDovizKod
        Inherits FrmListSecim(Of DovizKodSonuc)

        Public Sub New()
            ' The search matches the code or the name; a NULL name is replaced by an empty string
            ' so the code alone can still match.
            MyBase.New("Döviz Kodları",
                       "SELECT DOVKOD, DOVADI FROM " & Islemler.MasterName & "..DOVIZKOD WITH(NOLOCK) WHERE DOVKOD + ' ' + ISNULL(DOVADI,'') LIKE '%' + @ara + '%' ORDER BY DOVKOD")
            Kolon("DOVKOD", "Döviz Kodu")
            Kolon("DOVADI", "Döviz Adı")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As DovizKodSonuc
            ' Only the code is returned; the name is read for display and searching only.
            Return New DovizKodSonuc With {.DovKod = satir("DOVKOD").ToString.Trim}
        End Function

    End Class

    Public Class DovizKodSonuc
        Public Property DovKod As String
    End Class

End Namespace
