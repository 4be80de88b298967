' Reads: MasterName..DOVKUR: DOVKURTAR (datetime), DOVKURKOD, DOVKURTUR, DOVKURDEGER (decimal).
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>Exchange-rate history up to a date, newest first.</summary>
    Public Class FrmListDovKurGecmis
        Inherits FrmListSecim(Of DovKurSonuc)

        Public Sub New(_Tarih As Date)
            ' Code and type are joined without ISNULL, so a row where either is NULL gives a NULL
            ' string and never matches, not even on an empty search.
            MyBase.New("Döviz Kur Geçmişi",
                       "SELECT DOVKURTAR, DOVKURKOD, DOVKURTUR, DOVKURDEGER FROM " & Islemler.MasterName & "..DOVKUR WITH(NOLOCK) WHERE DOVKURTAR < @Tarih AND DOVKURKOD + ' ' + DOVKURTUR LIKE '%' + @ara + '%' ORDER BY DOVKURTAR DESC, DOVKURKOD")
            ' Adding one day and comparing with < keeps every rate of the chosen day, whatever its
            ' time. Any time on day D becomes midnight of D+1, so a rate from 23:59 on D is
            ' included.
            Parametreler("@Tarih") = _Tarih.Date.AddDays(1)
            Kolon("DOVKURTAR", "Tarih")
            Kolon("DOVKURKOD", "Döviz Kodu")
            Kolon("DOVKURTUR", "Kur Türü")
            Kolon("DOVKURDEGER", "Kur")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As DovKurSonuc
            ' Date and rate are converted to typed values; code and type are trimmed before they
            ' are returned.
            Return New DovKurSonuc With {.DovTar = CDate(satir("DOVKURTAR")), .DovKod = satir("DOVKURKOD").ToString.Trim, .DovTur = satir("DOVKURTUR").ToString.Trim, .DovKur = CDec(satir("DOVKURDEGER"))}
        End Function

    End Class

    Public Class DovKurSonuc
        Public Property DovTar As Date
        Public Property DovKod As String
        Public Property DovTur As String
        Public Property DovKur As Decimal
    End Class

End Namespace
