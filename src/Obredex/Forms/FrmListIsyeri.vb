' Reads: SirketName..ISYERI: ISYKOD, ISYADI.
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>Workplaces.</summary>
    Public Class FrmListIsyeri
        Inherits FrmListSecim(Of IsyeriSonuc)

        Public Sub New(_FormDialog As Boolean)
            ' The search runs over code and name together; ISNULL keeps rows whose name is NULL
            ' searchable by code.
            MyBase.New("İşyerleri",
                       "SELECT ISYKOD, ISYADI FROM " & Islemler.SirketName & "..ISYERI WITH(NOLOCK) WHERE ISYKOD + ' ' + ISNULL(ISYADI,'') LIKE '%' + @ara + '%' ORDER BY ISYKOD")
            Kolon("ISYKOD", "İşyeri Kodu")
            Kolon("ISYADI", "İşyeri Adı")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As IsyeriSonuc
            ' Only the trimmed workplace code goes into the result; the name is used only for
            ' display.
            Return New IsyeriSonuc With {.ISYKOD = satir("ISYKOD").ToString.Trim}
        End Function

    End Class

    Public Class IsyeriSonuc
        Public Property ISYKOD As String
    End Class

End Namespace
