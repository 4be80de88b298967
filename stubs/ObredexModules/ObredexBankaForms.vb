' Stand-in for the ERP's bank module (ObredexBankaForms): the bank voucher window the account screens open.
Imports ObredexCommon.Obredex.Enums
Imports ObredexModules

Namespace ObredexBankaForms

    Public Class FrmBankaFis
        Inherits FrmBelge

        Public Sub New()
            MyBase.New("Banka Fişi")
        End Sub

        Public Sub eski_banka_fisi(RefNo As Integer)
            Yaz("Banka fişi, referans no " & RefNo)
        End Sub

        Public Sub Eski_Entegre(RefNo As Integer, Modul As Moduller)
            Yaz("Banka fişi, referans no " & RefNo & " (açan modül " & ModulAdi(Modul) & ")")
        End Sub

    End Class

End Namespace
