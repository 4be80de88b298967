' Reads: SirketName..OZELKOD: OZKMODUL (int, Moduller value), OZKNO (int, the slot), OZKKOD, OZKACIKLAMA.
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>Special codes of one slot (1-10) of a module.</summary>
    Public Class FrmListOzkod
        Inherits FrmListSecim(Of OzKodSonuc)

        Public Sub New(_OzKodNo As Integer, _Modul As ObredexCommon.Obredex.Enums.Moduller)
            MyBase.New("Özel Kodlar",
                       "SELECT OZKKOD, OZKACIKLAMA FROM " & Islemler.SirketName & "..OZELKOD WITH(NOLOCK) WHERE OZKMODUL=@Modul AND OZKNO=@No AND OZKKOD + ' ' + ISNULL(OZKACIKLAMA,'') LIKE '%' + @ara + '%' ORDER BY OZKKOD")
            ' The module enum is passed as its integer value to match OZKMODUL. Codes of another
            ' module or slot never appear, even when the search is empty.
            Parametreler("@Modul") = CInt(_Modul)
            Parametreler("@No") = _OzKodNo
            Kolon("OZKKOD", "Özel Kod")
            Kolon("OZKACIKLAMA", "Açıklama")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As OzKodSonuc
            ' The code and its description are trimmed; a NULL description comes back as an empty
            ' string.
            Return New OzKodSonuc With {.OzKod = satir("OZKKOD").ToString.Trim, .Aciklama = satir("OZKACIKLAMA").ToString.Trim}
        End Function

    End Class

    Public Class OzKodSonuc
        Public Property OzKod As String
        Public Property Aciklama As String
    End Class

End Namespace
