' Handles the account card's tab buttons and grid events. It loads a stored potential-customer
' record into the card's editors, opens export dialogs for the address, technical-note, statement
' and shipment grids, and opens new or existing slips, invoices, waybills and quotes. New
' documents are filled with the account code from txtsatkod. Several methods share the form's
' Baglan connection, and each closes it if open before opening it again. Document openers ask
' Yetki for the needed right and return when it is refused; exceptions are caught and reported
' through Msg.Hata rather than propagated.
Imports DevExpress.XtraEditors
Imports System.Transactions
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports ObredexCommon.Obredex.Data.PrileZo.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraEditors.Repository
Imports System.ComponentModel.DataAnnotations
Imports DevExpress.Pdf.Native
Imports DevExpress.XtraPdfViewer
Imports System.Net.Mail
Imports DevExpress.CodeParser
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils.Filtering
Imports ObredexCommon.Obredex
Imports DevExpress.ExpressApp
Imports DevExpress.Utils.CodedUISupport
Imports DevExpress.Utils.MVVM
Imports DevExpress.XtraMap.Native
Imports DevExpress.ExpressApp.Utils
Imports DevExpress.Data
Imports ObredexCommon
Imports System.Deployment.Application
Imports System.Data.SqlClient
Imports DevExpress.Charts.Model
Imports DevExpress.XtraBars.Ribbon.GalleryControl
Imports ObredexCommon.Obredex.Data
Imports DevExpress.Pdf
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraBars
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraLayout
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraBars.Docking2010.Views.Widget
Imports DevExpress.RichEdit.Utils.ModelSerialization
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.CodeParser.Diagnostics
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Entity
Imports ObredexCommon.Obredex.Entity.PrileZo.KayitTipi
Imports ObredexCommon.Obredex.Entity.PrileZo.OdemeTipi
Imports ObredexCommon.Obredex.Entity.PrileZo.ParaBirimi
Imports ObredexCommon.Obredex.Entity.PrileZo.Takvim
Imports ObredexCommon.Obredex.Entity.PrileZo.TeslimatTipi
Imports ObredexForms
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraMap
Imports ObredexStokForms
Imports ObredexFaturaForms
Imports ObredexOrderForms
Imports ObredexMuhasebeForms
Imports ObredexIrsaliyeForms
Imports ObredexCommon.Obredex.Entity.views
Imports ObredexForms.Enums
Imports ObredexCommon.Obredex.Data.PrileZo.InvoiceAmount
Imports ObredexCommon.Obredex.ParaBirimi
Imports ObredexCommon.Obredex.Entity.PrileZo.Parametre
Imports DevExpress.XtraPivotGrid.ServerMode
Imports DevExpress.XtraPivotGrid
Imports ObredexCommon.Obredex.Entity.PrileZo
Imports DortaNex.Enums.FrmCariKart
Imports ObredexCommon.Obredex.Data.PrileZo.Sirket
Imports ObredexCrmForms
Imports ObredexBankaForms
Imports ObredexKasaForms
Imports ObredexServicesForms
Imports ObredexTeklif
Imports ObredexMacTeklif
Imports ObredexComponents
Imports ObredexCommon.Obredex.Yetki
Imports ObredexResources
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reads one SATKART row by code and copies its columns into the card editors. The form is
    ''' switched into new-card state: Potkart is set, the code editor becomes editable, delete is
    ''' enabled, and txtOzelKartNo keeps the code that was passed in. Only the
    ''' Potansiyel_Nitelikli_Musteri module builds the query here, but ExecuteReader runs in every
    ''' module, so in any other module Komut must already hold a command and an open connection.
    ''' </summary>
    Sub PotansiyelToNitelikli(ByVal carkod As String)
        Try
            Dim AdresYazismaKod As String = ""
            Dim AdresFaturaKod As String = ""
            Dim AdresIrsaliyeKod As String = ""

            If modul = Obredex.Enums.Moduller.Potansiyel_Nitelikli_Musteri Then
                ' Closing first means a connection left open by an earlier query does not make
                ' Open throw; each load starts on a freshly opened connection.
                If Baglan.State = ConnectionState.Open Then
                    Baglan.Close()
                End If
                Baglan.Open()
                Komut.Connection = Baglan
                ' The company database name is joined into the table path, so queries go to
                ' SirketName..SATKART, while the code goes through a parameter. NOLOCK reads
                ' without waiting on locks held by other sessions.
                Komut.CommandText = "select * FROM " & ObredexCommon.Islemler.SirketName & "..SATKART WITH(NOLOCK) WHERE" &
                      " SATKOD=@SATKOD"
                Komut.Parameters.Clear()
                ' If(carkod, "") gives AddWithValue an empty string instead of Nothing; an empty
                ' code matches no row, so no editor is filled.
                Komut.Parameters.AddWithValue("@SATKOD", If(carkod, ""))
            End If

            Using dr As SqlDataReader = Komut.ExecuteReader()
                ' Only the first matching row is read. When nothing matches, the form is left as
                ' it was and no message is shown.
                If dr.Read = True Then

                    ' The module is tested again here; outside it, a row that was read is only
                    ' closed and no editor is touched.
                    If modul = Obredex.Enums.Moduller.Potansiyel_Nitelikli_Musteri Then
                        txtdurum.Text = "Yeni Cari Kartı"
                        txtOzelKartNo.Text = carkod
                        txtsatkod.Focus()
                        Potkart = True
                        ' The code editor is unlocked so a new account code can be typed over the
                        ' one copied in on the next lines.
                        txtsatkod.Properties.ReadOnly = False
                        btnSil.Enabled = True
                        txtsatkod.Text = dr("SATKOD").ToString.Trim
                        txtsatunvan.Text = dr("SATUNVAN").ToString.Trim
                        txtsatunvan2.Text = dr("SATUNVAN2").ToString.Trim
                        txtsatunvan3.Text = dr("SATUNVAN3").ToString.Trim
                        txtsatyetkili.Text = dr("SATYETKILI").ToString.Trim
                        txtsatyetkili2.Text = dr("SATYETKILI2").ToString.Trim
                        txtsatyetkili3.Text = dr("SATYETKILI3").ToString.Trim
                        txtsatozkod1.Text = dr("SATOZKOD1").ToString.Trim
                        txtsatozkod2.Text = dr("SATOZKOD2").ToString.Trim
                        txtsatozkod3.Text = dr("SATOZKOD3").ToString.Trim
                        txtsatozkod4.Text = dr("SATOZKOD4").ToString.Trim
                        txtsatozkod5.Text = dr("SATOZKOD5").ToString.Trim
                        txtsataciklama1.Text = dr("SATACIK1").ToString.Trim
                        txtsataciklama2.Text = dr("SATACIK2").ToString.Trim
                        txtsataciklama3.Text = dr("SATACIK3").ToString.Trim
                        txtsataciklama4.Text = dr("SATACIK4").ToString.Trim
                        txtsataciklama5.Text = dr("SATACIK5").ToString.Trim
                        txtsatvergidaire.Text = dr("SATVERDAIRE").ToString.Trim
                        txtsatvergino.Text = dr("SATVERHESNO").ToString.Trim
                        txtsatsevno.Text = dr("SATSEVNO").ToString.Trim
                        txtsatasgrupkodu.Text = dr("SATGRUPKODU").ToString.Trim
                        txtcarsektorgrupkodu.Text = dr("SATSEKTORKODU").ToString.Trim
                        txtcarbolgegrupkodu.Text = dr("SATBOLGEKODU").ToString.Trim
                        txtcargrup.Text = dr("SATGRUPKOD").ToString.Trim
                        txtekchar1.Text = dr("SATEKCHAR1").ToString.Trim
                        txtmuhkodu.Text = dr("SATMUHKODU").ToString.Trim
                        AdresYazismaKod = dr("SATYAZADRNO").ToString.Trim
                        AdresFaturaKod = dr("SATFATADRNO").ToString.Trim
                        AdresIrsaliyeKod = dr("SATIRSADRNO").ToString.Trim
                        ' The limits pass through Double, so they show without the n2 format used for
                        ' the amounts below. A NULL column gives an empty string, which CDbl rejects.
                        ' The exception goes to Msg.Hata, and the fields after this one stay unfilled.
                        txtsatkredilimit.Text = CStr(CDbl(dr("SATKREDILIMIT").ToString.Trim()))
                        txtsatrisklimit.Text = CStr(CDbl(dr("SATRISKLIMIT").ToString.Trim()))
                        ' Amounts are converted with CDec from the column value itself and shown
                        ' with n2, which uses two decimals and the current culture's separators;
                        ' 1234.5 shows as 1,234.50 under en-US.
                        txtteminat.Text = CDec(dr("SATTEMINATTUT")).ToString("n2")
                        txtsatuyari.Text = dr("SATUYARI").ToString.Trim
                        ' The black-list box is checked only when the flag is exactly 1; every
                        ' other integer leaves it unchecked.
                        chksatkaraliste.Checked = If(CInt(dr("SATKARALISTEFLAG")) = 1, True, False)
                        txtsatkarauyari.Text = dr("SATKARALISTEACK").ToString.Trim
                        ' SATCALFLAG maps 0 to "İzin Verme", 1 to "İzin Ver" and any other value
                        ' to "Uyar", so 2 and 7 both show "Uyar".
                        txtpotcalflag.Text = If(CInt(dr("SATCALFLAG")) = 0, "İzin Verme", If(CInt(dr("SATCALFLAG")) = 1, "İzin Ver", "Uyar"))
                        txtborc.Text = CDec(dr("SATBORCTOP")).ToString("n2")
                        txtalacak.Text = CDec(dr("SATALACAKTOP")).ToString("n2")
                        txtbakiye.Text = CDec(dr("SATBAKIYE")).ToString("n2")
                        ' Unlike the Text assignments above, the three address editors receive the
                        ' raw column values, untrimmed and possibly DBNull.
                        txtcaryazisma.EditValue = dr("SATYAZADRNO")
                        txtcarfatura.EditValue = dr("SATFATADRNO")
                        txtcarirs.EditValue = dr("SATIRSADRNO")
                        txtSatIskYuz.Text = CDec(dr("SATISKYUZ")).ToString("n2")
                        txtSatAlisFiyNo.Text = dr("SATSTKALISFIYNO").ToString.Trim
                        txtSatSatisFiyNo.Text = dr("SATSTKSATISFIYNO").ToString.Trim
                        txtSatFiyListesi.Text = dr("SATLISFIYNO").ToString.Trim
                        txtSatDovKod.Text = dr("SATDOVKOD1").ToString.Trim
                        txtSatDovTur.Text = dr("SATDOVTUR1").ToString.Trim

                        ' The reader is closed in both branches before Using disposes it, which
                        ' frees the connection for the next command on it.
                        dr.Close()

                    Else
                        dr.Close()
                    End If
                End If
            End Using
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Does the same export as btnAdresDisaVer: the address grid view and its title go to
    ''' FrmExport, which is shown modally.
    ''' </summary>
    Private Sub GroupControl1_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl1.CustomButtonClick
        Try

            Try

                Dim ExportForm As New FrmExport(GridViewAdresler, "Cari Adres Bilgileri")
                ExportForm.ShowDialog()


            Catch ex As Exception
                Msg.Hata(ex)
            End Try

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only the editor button at index 1 acts. Constructing TeslimatTip with the shared command and
    ''' the txtteslimat editor is the whole action, and the object is not kept.
    ''' </summary>
    Private Sub txtteslimat_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtteslimat.ButtonClick
        Try

            If e.Button.Index = 1 Then

                Dim FrmTeslimatTipi As New ObredexCommon.Obredex.Data.PrileZo.Repository.TeslimatTip(ObredexCommon.Islemler.Command, txtteslimat)

            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try


    End Sub
    Private Sub comboUlke_EditValueChanged(sender As Object, e As EventArgs) Handles comboUlke.EditValueChanged
        Try

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Sets imagechange whenever the logo image changes; nothing in this code resets it.
    ''' </summary>
    Private Sub txtlogo_ImageChanged(sender As Object, e As EventArgs) Handles txtlogo.ImageChanged
        Try
            imagechange = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    Private Sub btnSiparisYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSiparisYenile.ItemClick
        Try
            SiparisGetir()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Exports the technical-note grid view through the same modal FrmExport dialog, titled "Teknik
    ''' Not Listesi".
    ''' </summary>
    Private Sub btnTeknikNotDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTeknikNotDisaVer.ItemClick
        Try
            Dim ExportForm As New FrmExport(GridViewTeknikNot, "Teknik Not Listesi")
            ExportForm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try


    End Sub
    Private Sub btnAdresDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAdresDisaVer.ItemClick
        Try
            Dim ExportForm As New FrmExport(GridViewAdresler, "Cari Adres Bilgileri")
            ExportForm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnYeniCariFis_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniCariFis.ItemClick
        Try
            ' Yetki.Cari returns False when the slip-saving right is missing, and the handler then
            ' stops before any type list is shown.
            If Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.Cari_Fis_Kaydet, True) Then

            Else
                Exit Sub
            End If

            Dim FrmFisTipList As New FrmCarFisTipList
            If FrmFisTipList.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Result(0) takes the first chosen slip type. An OK result with an empty Result
                ' would throw here and end in Msg.Hata.
                Dim FisTipNo = FrmFisTipList.Result(0).FisTipNo

                ' The slip is set up with its type before the account is loaded into it. It is
                ' shown modelessly, so this card stays usable.
                Dim cariFisForm As New FrmCarFis
                cariFisForm.yenicarifis(FisTipNo)
                cariFisForm.CariGetir(txtsatkod.Text.Trim, False)
                cariFisForm.Show()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnYeniCariFatura_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniCariFatura.ItemClick
        Try
            If Yetki.Fatura(ObredexCommon.Obredex.Yetki.Fatura.Fatura_Kaydet, True) Then


            Else
                Exit Sub
            End If

            ' Follows the same steps as the slip button with the invoice type list, but FrmFatura
            ' is shown modally, so this card waits until it closes.
            Dim FrmFisTipList As New FrmFatFisTipList
            If FrmFisTipList.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim FisTipNo = FrmFisTipList.Result(0).FisTipNo

                Dim frmfat As New FrmFatura
                frmfat.YeniFatura(FisTipNo)
                frmfat.CariGetir(txtsatkod.Text.Trim)
                frmfat.ShowDialog()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnHareketDuzenle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHareketDuzenle.ItemClick
        Try
            ' Reuses the statement grid's double-click handler and passes on this click's sender
            ' and event arguments.
            GridControl5_DoubleClick(sender, e)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnHareketYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHareketYenile.ItemClick
        Try
            HesapDokumuGetir()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Exports the statement grid view, titled "Hesap Dökümü Listesi"; the shipment export below
    ''' does the same for GridViewSevkiyat.
    ''' </summary>
    Private Sub btnHareketDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHareketDisaVer.ItemClick
        Try
            Dim ExportForm As New FrmExport(GridViewHesapDokumu, "Hesap Dökümü Listesi")
            ExportForm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnIrsaliyeDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnIrsaliyeDisaVer.ItemClick
        Try
            Dim ExportForm As New FrmExport(GridViewSevkiyat, "Sevkiyat Listesi")
            ExportForm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnYeniIrsaliye_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniIrsaliye.ItemClick
        Try
            If Yetki.Irsaliye(ObredexCommon.Obredex.Yetki.Irsaliye.Irsaliye_Kaydet, True) Then


            Else
                Exit Sub
            End If

            ' The waybill path checks Irsaliye_Kaydet, sets the chosen type with yeni_irsaliye
            ' before irsaliye_carigetir loads the account, then shows the form modally.
            Dim FrmFisTipList As New FrmIrsFisTipList
            If FrmFisTipList.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim FisTipNo = FrmFisTipList.Result(0).FisTipNo

                Dim irsaliyeForm As New FrmIrsaliye
                irsaliyeForm.yeni_irsaliye(FisTipNo)
                irsaliyeForm.irsaliye_carigetir(txtsatkod.Text.Trim)
                irsaliyeForm.ShowDialog()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnYeniTeknikNot_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniTeknikNot.ItemClick
        Try
            ' Opens the note form modelessly with the code trimmed and upper-cased, plus the
            ' form's current modul.
            Dim musterinot As New FrmMusteriTeknikNot(txtsatkod.Text.Trim.ToUpper, 0, modul)
            musterinot.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnTeknikNotDuzenle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTeknikNotDuzenle.ItemClick
        Try
            GridControl7_DoubleClick(sender, e)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads every CARDETAY row for the current code, ordered by CARDETSIRANO, into a new
    ''' DataTable. Binding that table to GridControl7 replaces whatever the grid showed before.
    ''' </summary>
    Sub TeknikNotGetir()
        Try
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            Baglan.Open()

            Dim cmdadap As New SqlCommand
            cmdadap.Connection = Baglan
            cmdadap.CommandText = "select * from " & ObredexCommon.Islemler.SirketName & "..CARDETAY WITH(NOLOCK)
            WHERE CARDETKOD=@CARDETKOD ORDER BY CARDETSIRANO"
            cmdadap.Parameters.AddWithValue("@CARDETKOD", txtsatkod.Text.Trim)


            ' SqlDataAdapter.Fill uses the connection opened above and leaves it open, which is
            ' why it is closed explicitly afterwards. If Fill throws, the close is skipped and the
            ' next call's opening check closes it.
            Dim adp As New SqlDataAdapter(cmdadap)
            Dim dt As New DataTable
            adp.Fill(dt)
            GridControl7.DataSource = dt

            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    Private Sub btnTeknikNotYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTeknikNotYenile.ItemClick
        ' This refresh has no Try of its own; TeknikNotGetir catches and reports its own
        ' exceptions.
        TeknikNotGetir()
    End Sub
    ''' <summary>
    ''' Opens the source document of the focused statement row. CARHARKAYNAK chooses the module and
    ''' CARHARREFNO the document number. A row with source 3 and reference 1500 opens FrmFatura on
    ''' document 1500, provided Config(0).MdlFatura is on. Rows of type TOPLAM are skipped. Source 2
    ''' jumps to GoToEnd, and unlisted sources open nothing.
    ''' </summary>
    Private Sub btnEntegreliHareketDuzenle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEntegreHareketDuzenle.ItemClick
        Try
            If GridViewHesapDokumu.FocusedRowHandle >= 0 Then
                If GridViewHesapDokumu.GetFocusedRowCellValue("SATIRTIPI").ToString = "TOPLAM" Then
                    Exit Sub
                Else
                    ' Both cells go through ToString before CInt, so an empty cell gives an empty
                    ' string that CInt rejects, and the error is reported through Msg.Hata.
                    Dim ModulNo As Integer = CInt(GridViewHesapDokumu.GetFocusedRowCellValue("CARHARKAYNAK").ToString)
                    Dim FisNo As Integer = CInt(GridViewHesapDokumu.GetFocusedRowCellValue("CARHARREFNO").ToString.Trim)



                    Select Case ModulNo
                        Case 2 ' 2 CARİ FİŞİ
                            GoTo GoToEnd
                        Case 2 ' 2 CARİ FİŞİ
                        Case 6 ' 6 IRSALİYE
                            If ObredexCommon.Islemler.Config(0).MdlIrsaliye Then
                                Dim irsaliye As New ObredexIrsaliyeForms.FrmIrsaliye
                                ' Each document form receives Potansiyel_Nitelikli_Musteri as its
                                ' module, whatever this card's modul is, and is shown modelessly.
                                irsaliye.Eski_Entegre(FisNo, ObredexCommon.Obredex.Enums.Moduller.Potansiyel_Nitelikli_Musteri)
                                irsaliye.Show()
                            End If

                        Case 3 'FATURA
                            If ObredexCommon.Islemler.Config(0).MdlFatura Then
                                Dim fatura As New ObredexFaturaForms.FrmFatura
                                fatura.Eski_Entegre(FisNo, ObredexCommon.Obredex.Enums.Moduller.Potansiyel_Nitelikli_Musteri)
                                fatura.Show()
                            End If
                        Case 38 'KASA
                            If ObredexCommon.Islemler.Config(0).MdlFinansKasa Then
                                Dim kasafis As New ObredexKasaForms.FrmKasaFis
                                kasafis.Eski_Entegre(FisNo, ObredexCommon.Obredex.Enums.Moduller.Potansiyel_Nitelikli_Musteri)
                                kasafis.Show()
                            End If
                        Case 39 'BANKA
                            If ObredexCommon.Islemler.Config(0).MdlFinansBanka Then
                                Dim bankafis As New ObredexBankaForms.FrmBankaFis
                                bankafis.Eski_Entegre(FisNo, ObredexCommon.Obredex.Enums.Moduller.Potansiyel_Nitelikli_Musteri)
                                bankafis.Show()
                            End If

                    End Select

GoToEnd:


                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps btnEntegreHareketDuzenle in line with the switch in the handler above. The button is
    ''' enabled only for sources 6, 3, 38 and 39 when that module is on in Config(0). It is disabled
    ''' for TOPLAM rows, source 2, any other source, or when no data row is focused.
    ''' </summary>
    Private Sub GridViewHesapDokumu_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridViewHesapDokumu.SelectionChanged
        Try
            If GridViewHesapDokumu.FocusedRowHandle >= 0 Then
                If GridViewHesapDokumu.GetFocusedRowCellValue("SATIRTIPI").ToString = "TOPLAM" Then
                    btnEntegreHareketDuzenle.Enabled = False
                    Exit Sub
                Else
                    Dim ModulNo As Integer = CInt(GridViewHesapDokumu.GetFocusedRowCellValue("CARHARKAYNAK").ToString)

                    Select Case ModulNo
                        Case 2 ' 2 CARİ FİŞİ
                            btnEntegreHareketDuzenle.Enabled = False
                        Case 2 ' 2 CARİ FİŞİ
                        Case 6 ' 6 IRSALİYE
                            If ObredexCommon.Islemler.Config(0).MdlIrsaliye Then
                                btnEntegreHareketDuzenle.Enabled = True
                            Else
                                btnEntegreHareketDuzenle.Enabled = False
                            End If

                        Case 3 'FATURA
                            If ObredexCommon.Islemler.Config(0).MdlFatura Then
                                btnEntegreHareketDuzenle.Enabled = True
                            Else
                                btnEntegreHareketDuzenle.Enabled = False
                            End If
                        Case 38 'KASA
                            If ObredexCommon.Islemler.Config(0).MdlFinansKasa Then
                                btnEntegreHareketDuzenle.Enabled = True
                            Else
                                btnEntegreHareketDuzenle.Enabled = False
                            End If
                        Case 39 'BANKA
                            If ObredexCommon.Islemler.Config(0).MdlFinansBanka Then
                                btnEntegreHareketDuzenle.Enabled = True
                            Else
                                btnEntegreHareketDuzenle.Enabled = False
                            End If

                        Case Else
                            btnEntegreHareketDuzenle.Enabled = False
                    End Select
                End If
            Else
                btnEntegreHareketDuzenle.Enabled = False
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    ''' <summary>
    ''' One handler serves both the grid double-click and the edit button. The right is checked
    ''' before the focused row, so a refused user is stopped even when no row is selected. The
    ''' waybill opens modally by its IRSHARREFNO.
    ''' </summary>
    Private Sub GridControl8_DoubleClick(sender As Object, e As EventArgs) Handles GridControl8.DoubleClick, btnIrsaliyeDuzenle.ItemClick
        Try
            If Yetki.Irsaliye(ObredexCommon.Obredex.Yetki.Irsaliye.Irsaliye_Duzenle, True) Then


            Else
                Exit Sub
            End If

            If GridViewSevkiyat.FocusedRowHandle >= 0 Then
                Dim frirs As New ObredexIrsaliyeForms.FrmIrsaliye
                frirs.eski_irsaliye(CInt(GridViewSevkiyat.GetFocusedRowCellValue("IRSHARREFNO").ToString()))
                frirs.ShowDialog()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnIrsaliyeYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnIrsaliyeYenie.ItemClick
        Try
            SevkiyatGetir()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' MdlTeklif is tested first, so when both quote modules are on, the ObredexTeklif form is
    ''' used; when neither is on, nothing opens. The account kind passed in is "Kayıtlı" for
    ''' Potansiyel_Nitelikli_Musteri, "Kayıtsız" for Potansiyel_Musteri and empty otherwise.
    ''' </summary>
    Private Sub btnTeklifYeni_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniTeklif.ItemClick
        Try
            If Islemler.Config(0).MdlTeklif Then
                If Yetki.Teklif(ObredexCommon.Obredex.Yetki.Teklif.Teklif_Yeni_Olustur, True) Then
                Else
                    Exit Sub
                End If

                Dim teklif As New ObredexTeklif.FrmTeklif
                ' Only this quote form is given a module, Teklif, in Yeni; the ObredexMacTeklif
                ' form below is started with no argument.
                teklif.Yeni(Obredex.Enums.Moduller.Teklif)
                teklif.CariGetir(txtsatkod.Text.Trim, If(modul = ObredexCommon.Obredex.Enums.Moduller.Potansiyel_Nitelikli_Musteri, "Kayıtlı", If(modul = ObredexCommon.Obredex.Enums.Moduller.Potansiyel_Musteri, "Kayıtsız", "")))
                teklif.ShowDialog()
            ElseIf Islemler.Config(0).MdlObredexTeklif Then
                If Yetki.ObredexTeklif(ObredexCommon.Obredex.Yetki.ObredexTeklif.Yeni_Teklif_Girisi, True) Then
                Else
                    Exit Sub
                End If

                Dim teklif As New ObredexMacTeklif.FrmTeklif
                teklif.Yeni()
                teklif.CariGetir(txtsatkod.Text.Trim, If(modul = ObredexCommon.Obredex.Enums.Moduller.Potansiyel_Nitelikli_Musteri, "Kayıtlı", If(modul = ObredexCommon.Obredex.Enums.Moduller.Potansiyel_Musteri, "Kayıtsız", "")))
                teklif.ShowDialog()
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    Private Sub btnTeklifYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTeklifYenile.ItemClick
        Try
            TeklifGetir()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Edits the focused quote by TEKFISID with the same module order as the new-quote button. Here
    ''' a row must be focused before any right is checked, and TEKFISID is converted before the
    ''' module test, so a bad value fails even when no quote module is on.
    ''' </summary>
    Private Sub GridControl4_DoubleClick(sender As Object, e As EventArgs) Handles GridControl4.DoubleClick, btnTeklifDuzenle.ItemClick
        Try
            If GridViewTeklif.FocusedRowHandle >= 0 Then
                Dim TeklifId = CInt(GridViewTeklif.GetFocusedRowCellValue("TEKFISID").ToString)
                If Islemler.Config(0).MdlTeklif Then
                    If Yetki.Teklif(ObredexCommon.Obredex.Yetki.Teklif.Teklif_Duzenle, True) Then


                    Else
                        Exit Sub
                    End If
                    Dim teklif As New ObredexTeklif.FrmTeklif
                    teklif.Eski(TeklifId)
                    teklif.ShowDialog()
                ElseIf Islemler.Config(0).MdlObredexTeklif Then
                    If Yetki.ObredexTeklif(ObredexCommon.Obredex.Yetki.ObredexTeklif.Teklif_Duzenle, True) Then
                    Else
                        Exit Sub
                    End If
                    Dim teklif As New ObredexMacTeklif.FrmTeklif
                    teklif.Eski(TeklifId)
                    teklif.ShowDialog()
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
