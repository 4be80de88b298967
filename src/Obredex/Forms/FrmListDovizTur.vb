' Reads: MasterName..DOVIZTUR: DOVTURKOD, DOVTURADI.
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>Exchange-rate types (buying, selling, ...).</summary>
    Public Class FrmListDovizTur
        Inherits FrmListSecim(Of DovizTurSonuc)

        Public Sub New()
            ' The search runs over code and description together; ISNULL keeps rows whose
            ' description is NULL.
            MyBase.New("Döviz Kur Türleri",
                       "SELECT DOVTURKOD, DOVTURADI FROM " & Islemler.MasterName & "..DOVIZTUR WITH(NOLOCK) WHERE DOVTURKOD + ' ' + ISNULL(DOVTURADI,'') LIKE '%' + @ara + '%' ORDER BY DOVTURKOD")
            Kolon("DOVTURKOD", "Kur Türü")
            Kolon("DOVTURADI", "Açıklama")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As DovizTurSonuc
            ' The description is shown in the list but not returned; the caller receives only the
            ' trimmed type code.
            Return New DovizTurSonuc With {.DovTurKod = satir("DOVTURKOD").ToString.Trim}
        End Function

    End Class

    Public Class DovizTurSonuc
        Public Property DovTurKod As String
    End Class

End Namespace
