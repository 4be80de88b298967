' Stand-in for the ERP's report designer and engine (ObredexForms.FrmListDizaynTip): shows which module's record it was asked to print.
Imports ObredexCommon.Obredex.Enums

Namespace ObredexForms

    Public Class FrmListDizaynTip
        Inherits ObredexModules.FrmBelge

        Public Sub New(Modul As Design.Moduller, Kod As String, Kod2 As String, Kod3 As String)
            MyBase.New("Yazdır")
            Yaz("Yazdırılacak kayıt")
            Yaz("Modül: " & CInt(Modul) & " - " & Modul.ToString)
            Yaz("Kayıt: " & Kod & If(Kod2 <> "", " / " & Kod2, "") & If(Kod3 <> "", " / " & Kod3, ""))
        End Sub

    End Class

End Namespace
