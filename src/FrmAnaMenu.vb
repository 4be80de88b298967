Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

''' <summary>
''' The main window: its menu opens each screen of the module the way the ERP's menu does.
''' </summary>
Public Class FrmAnaMenu
    Inherits Form

    ''' <summary>
    ''' Each menu entry builds a new, non-modal form on every click, so choosing an entry twice
    ''' opens two separate windows.
    ''' </summary>
    Public Sub New()
        ' KulAdi comes from the login in Baslangic.Main, which creates this form only after
        ' OturumAc has succeeded.
        Text = "DortaNex - Cari (" & Islemler.KulAdi & ")"
        ClientSize = New Size(900, 600)
        IsMdiContainer = False
        Dim Menu As New MenuStrip
        Dim Cari As New ToolStripMenuItem("Cari")
        Menu.Items.Add(Cari)
        Cari.DropDownItems.Add("Cari Listesi", Nothing, Sub() Call New FrmListCarKart(False).Show())
        ' The new-card entry and the potential-customer entry both pass Musteri; only the module
        ' differs.
        Cari.DropDownItems.Add("Yeni Cari Kartı", Nothing, Sub() KartAc(Moduller.Cari, FrmCariKart.PotType.Musteri))
        Cari.DropDownItems.Add("Potansiyel Müşteri Kartı", Nothing, Sub() KartAc(Moduller.Potansiyel, FrmCariKart.PotType.Musteri))
        Cari.DropDownItems.Add("Potansiyel Tedarikçi Kartı", Nothing, Sub() KartAc(Moduller.Potansiyel, FrmCariKart.PotType.Tedarikci))
        Cari.DropDownItems.Add("Toplu Cari Kartı", Nothing, Sub() Call New FrmTopluCariKarti().Show())
        Cari.DropDownItems.Add("Yeni Cari Fiş", Nothing, Sub() YeniFis())
        Cari.DropDownItems.Add("Cari Fiş Listesi", Nothing, Sub() Call New FrmListCariFis(False).Show())
        Cari.DropDownItems.Add("Cari Hareket Listesi", Nothing, Sub() Call New FrmListCarHar(False).Show())
        Cari.DropDownItems.Add("Cari Hesap Ekstresi", Nothing, Sub() Ekstre())
        Cari.DropDownItems.Add("Müşteri Talebi", Nothing, Sub() Call New FrmMusteriTalep(Moduller.Crm).Show())
        Cari.DropDownItems.Add("Yabancı Müşteri Listesi", Nothing, Sub() Call New FrmListNCarKart(False).Show())
        Controls.Add(Menu)
        MainMenuStrip = Menu
    End Sub

    ''' <summary>
    ''' Puts the card into new-record mode before showing it, in the same order that btnYeniCari
    ''' uses in FrmCarFis.
    ''' </summary>
    Private Sub KartAc(Modul As Moduller, Tip As FrmCariKart.PotType)
        Dim Kart As New FrmCariKart(Modul, Tip)
        Kart.Yeni_carkart()
        Kart.Show()
    End Sub

    Private Sub YeniFis()
        Dim TipListe As New FrmCarFisTipList()
        ' Cancelling the type list opens no voucher. On OK, only the first selected type is used.
        If TipListe.ShowDialog = DialogResult.OK Then
            Dim Fis As New FrmCarFis()
            Fis.yenicarifis(TipListe.Result(0).FisTipNo)
            Fis.Show()
        End If
    End Sub

    Private Sub Ekstre()
        ' No account is preloaded and there is no permission check here, unlike the statement
        ' buttons on the voucher form.
        Dim Rapor As New FrmRprCarEkstre
        Rapor.Yeni()
        Rapor.Show()
    End Sub
End Class
