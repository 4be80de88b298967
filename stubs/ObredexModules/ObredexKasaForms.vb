' Stand-in for the ERP's cash module (ObredexKasaForms): the cash voucher window the account screens open.
Imports ObredexCommon.Obredex.Enums
Imports ObredexModules

Namespace ObredexKasaForms

    Public Class FrmKasaFis
        Inherits FrmBelge

        Public Sub New()
            MyBase.New("Kasa Fişi")
        End Sub

        Public Sub eski_kasa_fisi(RefNo As Integer)
            Yaz("Kasa fişi, referans no " & RefNo)
        End Sub

        Public Sub Eski_Entegre(RefNo As Integer, Modul As Moduller)
            Yaz("Kasa fişi, referans no " & RefNo & " (açan modül " & ModulAdi(Modul) & ")")
        End Sub

    End Class

End Namespace
