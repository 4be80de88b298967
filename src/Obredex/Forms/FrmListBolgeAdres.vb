' Reads: MasterName..BOLGEADRES: BOLGETIP (int: 1 country, 2 province, 3 district), BOLGEADI, BOLGEUSTGRUP (the parent's BOLGEADI).
Imports ObredexCommon

Namespace ObredexForms

    ''' <summary>
    ''' Countries, provinces of a country or districts of a province. The parent is the caller's
    ''' text; "Ülke Yok" / "İl Yok" (no parent chosen) list every province / district.
    ''' </summary>
    Public Class FrmListBolgeAdres
        Inherits FrmListSecim(Of BolgeAdresSonuc)

        Public Enum Bolge
            Ulke = 1
            Il = 2
            Ilce = 3
        End Enum

        ReadOnly Tip As Bolge

        Public Sub New(_UstGrup As String, _Tip As Bolge)
            MyBase.New(If(_Tip = Bolge.Ulke, "Ülkeler", If(_Tip = Bolge.Il, "İller", "İlçeler")),
                       "SELECT BOLGEADI, BOLGEUSTGRUP FROM " & Islemler.MasterName & "..BOLGEADRES WITH(NOLOCK) WHERE BOLGETIP=@Tip" &
                       If(_Tip = Bolge.Ulke OrElse _UstGrup = "Ülke Yok" OrElse _UstGrup = "İl Yok", "", " AND BOLGEUSTGRUP=@UstGrup") &
                       " AND BOLGEADI LIKE '%' + @ara + '%' ORDER BY BOLGEADI")
            Tip = _Tip
            Parametreler("@Tip") = CInt(_Tip)
            Parametreler("@UstGrup") = _UstGrup
            Kolon("BOLGEADI", Text)
            If _Tip <> Bolge.Ulke Then Kolon("BOLGEUSTGRUP", If(_Tip = Bolge.Il, "Ülke", "İl"))
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As BolgeAdresSonuc
            Dim r As New BolgeAdresSonuc
            Dim Adi = satir("BOLGEADI").ToString.Trim
            Select Case Tip
                Case Bolge.Ulke : r.BolgeUlke = Adi
                Case Bolge.Il : r.BolgeIl = Adi : r.BolgeUlke = satir("BOLGEUSTGRUP").ToString.Trim
                Case Bolge.Ilce : r.BolgeIlce = Adi : r.BolgeIl = satir("BOLGEUSTGRUP").ToString.Trim
            End Select
            Return r
        End Function

    End Class

    Public Class BolgeAdresSonuc
        Public Property BolgeUlke As String = ""
        Public Property BolgeIl As String = ""
        Public Property BolgeIlce As String = ""
    End Class

End Namespace
