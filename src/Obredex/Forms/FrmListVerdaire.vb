' Reads: MasterName..VERDAIRE: VERADI, VERIL.
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>Tax offices.</summary>
    Public Class FrmListVerdaire
        Inherits FrmListSecim(Of VerdaireSonuc)

        Public Sub New()
            ' Matches the search text anywhere in the office name followed by its province, so
            ' searching for a province name finds every office in it. A NULL province is treated
            ' as empty, and rows come sorted by office name.
            MyBase.New("Vergi Daireleri",
                       "SELECT VERADI, VERIL FROM " & Islemler.MasterName & "..VERDAIRE WITH(NOLOCK) WHERE VERADI + ' ' + ISNULL(VERIL,'') LIKE '%' + @ara + '%' ORDER BY VERADI")
            Kolon("VERADI", "Vergi Dairesi")
            Kolon("VERIL", "İl")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As VerdaireSonuc
            ' Both values are trimmed, so spaces stored around them in the table do not reach the
            ' result.
            Return New VerdaireSonuc With {.VergiDairesi = satir("VERADI").ToString.Trim, .Il = satir("VERIL").ToString.Trim}
        End Function

    End Class

    ''' <summary>
    ''' The chosen tax office: its name and province, both trimmed when read.
    ''' </summary>
    Public Class VerdaireSonuc
        Public Property VergiDairesi As String
        Public Property Il As String
    End Class

End Namespace
