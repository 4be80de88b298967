' Reads: MasterName..TKULDETAY: KULKOD (int), KULADI.
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>Users.</summary>
    Public Class FrmListKulKart
        Inherits FrmListSecim(Of KulKartSonuc)

        Public Sub New()
            ' KULKOD is cast to text so the number can be searched. KULADI has no ISNULL, so a
            ' user with a NULL name produces a NULL string and is never listed.
            MyBase.New("Kullanıcılar",
                       "SELECT KULKOD, KULADI FROM " & Islemler.MasterName & "..TKULDETAY WITH(NOLOCK) WHERE CAST(KULKOD AS VARCHAR) + ' ' + KULADI LIKE '%' + @ara + '%' ORDER BY KULKOD")
            Kolon("KULKOD", "Kullanıcı Kodu")
            Kolon("KULADI", "Kullanıcı Adı")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As KulKartSonuc
            ' The integer code and the trimmed name are both returned, so callers need no second
            ' lookup.
            Return New KulKartSonuc With {.KulKod = CInt(satir("KULKOD")), .KulAdi = satir("KULADI").ToString.Trim}
        End Function

    End Class

    Public Class KulKartSonuc
        Public Property KulKod As Integer
        Public Property KulAdi As String
    End Class

End Namespace
