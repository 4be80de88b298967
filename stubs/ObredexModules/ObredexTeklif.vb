' Stand-in for the ERP's quote module (ObredexTeklif): the quote window the account card opens.
Imports ObredexCommon.Obredex.Enums
Imports ObredexModules

Namespace ObredexTeklif

    Public Class FrmTeklif
        Inherits FrmBelge

        Public Sub New()
            MyBase.New("Teklif")
        End Sub

        Public Sub Yeni(Modul As Moduller)
            Yaz("Yeni teklif (modül " & ModulAdi(Modul) & ")")
        End Sub

        Public Sub CariGetir(CarKod As String, Durum As String)
            Yaz("Cari: " & CarKod & If(Durum <> "", " (" & Durum & ")", ""))
        End Sub

        Public Sub Eski(TeklifId As Integer)
            Yaz("Teklif " & TeklifId)
        End Sub

    End Class

End Namespace
