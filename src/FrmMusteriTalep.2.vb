Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraPivotGrid.BrickPageSort
Imports DevExpress.Skins
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraEditors.Repository
Imports System.IO
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Editors
Imports System.Data.SqlClient
Imports DevExpress.ClipboardSource.SpreadsheetML


Partial Public Class FrmMusteriTalep
    Inherits DevExpress.XtraEditors.XtraForm

    Dim Baglanti As New System.Data.SqlClient.SqlConnection
    Dim Bekle As Boolean = False
    Dim Msg As New Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    Private Mdl As ObredexCommon.Obredex.Enums.Moduller = New ObredexCommon.Obredex.Enums.Moduller
    Private Durum As String = "Proje Hazırlık Bekliyor"
    Public Sub New(ByVal _Mdl As ObredexCommon.Obredex.Enums.Moduller)
        InitializeComponent()
        Baglanti = New SqlClient.SqlConnection(ObredexCommon.Islemler.Command.Connection.ConnectionString)
        ' Durum depends on the module passed in: ObredexMacProjeHz gives "Proje Hazırlık Bekliyor",
        ' any other module gives "Teklif Hazırlık Bekliyor". This overrides the field's initial
        ' value.
        If _Mdl = Moduller.ObredexMacProjeHz Then Durum = "Proje Hazırlık Bekliyor" Else Durum = "Teklif Hazırlık Bekliyor"
        Mdl = _Mdl
    End Sub
    Private Sub frm_musteri_talep_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' If any step throws, the remaining load steps are skipped and no message is shown.
        Try
            ' The grid layout is saved and restored per user code, keyed by this form's name.
            Dim sr As New Obredex.Editors.SaveRestore(ObredexCommon.Islemler.LayoutPath, ObredexCommon.Islemler.KulKod)
            sr.EventObject(Me.GridView1, MyBase.Name)
            ' Both user lookups bind to the same shared user table. They store KULKOD and display
            ' KULADI.
            txtekleyen.Properties.DataSource = ObredexCommon.Islemler.DtKullanicilar
            txtekleyen.Properties.ValueMember = "KULKOD"
            txtekleyen.Properties.DisplayMember = "KULADI"

            txtguncelleyen.Properties.DataSource = ObredexCommon.Islemler.DtKullanicilar
            txtguncelleyen.Properties.ValueMember = "KULKOD"
            txtguncelleyen.Properties.DisplayMember = "KULADI"

            ' btnTeklif is hidden on every load, whatever module was passed in.
            btnTeklif.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' This one handler serves four controls but reads only txtrefno. A change in any of them
    ''' refreshes the caption and the tab visibility.
    ''' </summary>
    Private Sub txtid_TextChanged(sender As Object, e As EventArgs) Handles txtrefno.TextChanged, txtaktkod.TextChanged, txtaktsirano.TextChanged, txtkarttipi.TextChanged
        Try
            txtkayitno.Caption = "Kayıt No :" + txtrefno.Text.Trim
            ' An empty or "0" reference number means the record has no saved number yet, so the
            ' third tab stays hidden until one appears.
            If txtrefno.Text.Trim = "" Or txtrefno.Text.Trim = "0" Then
                XtraTabPage3.PageVisible = False
            Else
                XtraTabPage3.PageVisible = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try

            ' The prompt appears only while Bekle is set. Any answer other than OK leaves the
            ' screen untouched.
            If Bekle = True Then
                If Msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş..." & vbCrLf & "Yinede Yeni Talep Oluşturmak İstediğinizden Emin misiniz ...", False) <> Windows.Forms.DialogResult.OK Then Exit Sub
            End If
            yeni_talep()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets every field for a new request. Bekle is cleared last, so the next new request does
    ''' not prompt until Bekle is set again.
    ''' </summary>
    Sub yeni_talep()
        Try
            ' The date is written as day.month.four-digit year with leading zeros, for example the
            ' fifth day of the third month gives "05.03.yyyy".
            txttarih.Text = Now.ToString("dd.MM.yyyy")
            txtsaat.Text = ""
            txttalepno.Text = ""
            txtcarkod.Text = ""
            txtcarunvan.Text = ""
            txtcaryetkili.Text = ""
            txtkarttipi.SelectedText = "Kayıtlı"
            txtnot.Text = ""
            GridControl1.DataSource = ""
            txttaleptipi.SelectedIndex = -1
            txtaktsirano.Text = ""
            txtaktkod.Text = ""
            txteposta.Text = ""
            txttipi.SelectedIndex = -1
            ' An empty EditValue leaves the lookup with no user selected.
            txtekleyen.EditValue = ""
            txteklemetar.Text = ""
            txtgunceleyentar.Text = ""
            txtguncelleyen.EditValue = ""
            XtraTabPage3.PageVisible = False
            ' Clearing txtrefno fires txtid_TextChanged, which sets the caption to "Kayıt No :"
            ' and hides the third tab again.
            txtrefno.Text = ""

            chkkaynakli.Checked = False
            chkkumlama.Checked = False
            chkshop.Checked = False
            chksilindir.Checked = False
            chktalasli.Checked = False

            Bekle = False


        Catch ex As Exception
        End Try
    End Sub

    Private Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Try

            Close()

        Catch ex As Exception
        End Try
    End Sub

End Class
