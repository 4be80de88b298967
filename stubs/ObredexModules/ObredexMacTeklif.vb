' Stand-in for the ERP's machine quote module (ObredexMacTeklif): the quote window the account card opens.
Imports ObredexModules

Namespace ObredexMacTeklif

    Public Class FrmTeklif
        Inherits FrmBelge

        Public Sub New()
            MyBase.New("Teklif")
        End Sub

        Public Sub Yeni()
            Yaz("Yeni teklif")
        End Sub

        Public Sub CariGetir(CarKod As String, Durum As String)
            Yaz("Cari: " & CarKod & If(Durum <> "", " (" & Durum & ")", ""))
        End Sub

        Public Sub Eski(TeklifId As Integer)
            Yaz("Teklif " & TeklifId)
        End Sub

    End Class

End Namespace
