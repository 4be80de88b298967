Imports ObredexCommon

''' <summary>
''' Prospect-card picker (SATKART), the counterpart of FrmListCarKart for the prospect module. It keeps to its kind's
''' code range as the card's code button does (TED... suppliers, POT... customers). The card opens it with its PotType
''' and reads the pick from Result(0).SatKod.
''' </summary>
Public Class FrmListPotKart
    Inherits ObredexForms.FrmListSecim(Of FrmListPotKart.IResult)

    Public Class IResult
        Property SatKod As String
    End Class

    Public Sub New(_PotType As FrmCariKart.PotType, _FormDialog As Boolean)
        MyBase.New(If(_PotType = FrmCariKart.PotType.Tedarikci, "Potansiyel Tedarikçi Listesi", "Potansiyel Müşteri Listesi"),
                   "SELECT SATKOD, SATUNVAN, SATYETKILI, SATVERDAIRE, SATVERHESNO FROM " & Islemler.SirketName & "..SATKART WITH(NOLOCK) WHERE SATKOD LIKE @Desen AND SATKOD + ' ' + SATUNVAN + ' ' + SATYETKILI LIKE '%' + @ara + '%' ORDER BY SATKOD")
        Parametreler("@Desen") = If(_PotType = FrmCariKart.PotType.Tedarikci, "TED%", "POT%")
        Kolon("SATKOD", "Kod")
        Kolon("SATUNVAN", "Ünvan")
        Kolon("SATYETKILI", "Yetkili")
        Kolon("SATVERDAIRE", "Vergi Dairesi")
        Kolon("SATVERHESNO", "Vergi No")
    End Sub

    Protected Overrides Function Sonuc(satir As DataRow) As IResult
        Return New IResult With {.SatKod = satir("SATKOD").ToString.Trim}
    End Function
End Class
