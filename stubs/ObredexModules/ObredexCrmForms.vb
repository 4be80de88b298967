' Stand-in for the ERP's CRM module (ObredexCrmForms): the activity window the account screens open.
Imports ObredexModules

Namespace ObredexCrmForms

    Public Class FrmAktivite
        Inherits FrmBelge

        Public Sub New(RefNo As Integer, CarKod As String, Modul As Integer)
            MyBase.New("Aktivite")
            Yaz("Cari: " & CarKod & " (modül " & Modul & ")" & If(RefNo <> 0, ", referans no " & RefNo, ""))
        End Sub

        Public Sub Yeni_teklifduz_activite()
            Yaz("Yeni aktivite")
        End Sub

        Public Sub Eski_teklifduz_activite(RefNo As Integer, SiraNo As Integer, CarKod As String)
            Yaz("Aktivite, referans no " & RefNo & ", sıra no " & SiraNo & If(CarKod <> "", ", cari " & CarKod, ""))
        End Sub

    End Class

End Namespace
