' Drives the toolbar buttons and several editor events of a current-account voucher form: editing
' rows in the voucher lines grid, moving between saved vouchers of the same type, deleting the
' loaded voucher inside a SQL transaction, and opening related forms such as account cards,
' statements, lists, print designs, import and export. The form-level flag bekle marks unsaved
' changes. It is set when the date text changes or when line document numbers are rewritten, and
' the handlers that replace the loaded voucher or close the form ask for confirmation while it is
' True. Database work reuses the form's Baglan connection: each handler closes it if it is already
' open, opens it, and closes it again on the way out. EskiCariFis loads a saved voucher and
' yenicarifis starts a new one. Handlers that list, print, add, delete or show statements first
' check a permission through Yetki.Cari, and most handlers report exceptions through Msg.Hata.
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraBars.ToolbarForm
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Data
Imports ObredexCommon.Obredex.Data.Sql
Imports ObredexCommon.Obredex.Data.Sql.Genel
Imports ObredexCommon.Obredex.Data.Sql.Manage
Imports ObredexCommon.Obredex.Data.Eta
Imports ObredexCommon.Obredex.Data.Eta.Manage
Imports ObredexCommon.Obredex.Controls
Imports ObredexCommon.Obredex.Document
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Enums.Design
Imports ObredexCommon.Obredex.Enums.Events
Imports ObredexCommon.Obredex.Forms.Cari
Imports ObredexCommon.Obredex.Forms.Crm
Imports ObredexCommon.Obredex.Forms.Fatura
Imports ObredexCommon.Obredex.Forms.Irsaliye
Imports ObredexCommon.Obredex.Forms.Kasa
Imports ObredexCommon.Obredex.Forms.Muhasebe
Imports ObredexCommon.Obredex.Forms.Order
Imports ObredexCommon.Obredex.Forms.Servis
Imports ObredexCommon.Obredex.Forms.Stok
Imports ObredexCommon.Obredex.Forms.Teklif
Imports ObredexCommon.Obredex.Forms.Banka
Imports ObredexCommon.Obredex.Forms
Imports ObredexCommon.Obredex.Handlers
Imports ObredexCommon.Obredex.Models
Imports ObredexCommon.Obredex.Models.Cari
Imports ObredexCommon.Obredex.Models.Stok
Imports ObredexCommon.Obredex.Reports
Imports ObredexCommon.Obredex.Reports.Page
Imports ObredexCommon.My.Resources
Imports ObredexCommon.ApplicationException
Imports ObredexForms


Partial Public Class FrmCarFis
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnSatirEkle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSatirEkle.ItemClick
        Try
            ' The row is inserted through the shared grid helper ArayaSatir, which works directly
            ' on the voucher lines view.
            Obredex.Views.Grid.ArayaSatir(GridViewCariFisKalem)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSatirSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSatirSil.ItemClick
        Try
            ' In DevExpress, a negative row handle means the focus is not on a data row, for
            ' example on a group row or the new-item row. In that case nothing is deleted.
            If GridViewCariFisKalem.FocusedRowHandle >= 0 Then
                GridViewCariFisKalem.DeleteRow(GridViewCariFisKalem.FocusedRowHandle)
            End If
            ' CariAltToplam runs whether or not a row was actually removed.
            CariAltToplam()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnOtoGenislik_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOtoGenislik.ItemClick
        Try
            GridViewCariFisKalem.BestFitColumns()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnYukari_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYukari.ItemClick
        Try
            ' The Grid wrapper is built around the same lines view, so UpRow and DownRow act on
            ' whichever row has focus there.
            Dim Grid As New Obredex.Views.Grid(GridViewCariFisKalem)
            Grid.UpRow()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnAsagi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAsagi.ItemClick
        Try
            Dim Grid As New Obredex.Views.Grid(GridViewCariFisKalem)
            Grid.DownRow()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKopyala_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKopyala.ItemClick
        Try
            Obredex.Views.Grid.CopyRow(GridViewCariFisKalem)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKolonSecimi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKolonSecimi.ItemClick
        Try
            GridViewCariFisKalem.ShowCustomization()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnListe_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnListe.ItemClick
        Try
            ' The "Then Else Exit Sub" form leaves the handler when Yetki.Cari returns anything
            ' other than True.
            If Yetki.Cari(Obredex.Yetki.Cari.FisListele, True) = True Then Else Exit Sub
            Dim Liste As New FrmListCariFis(True)
            If Liste.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' While bekle is True, loading another voucher would discard unsaved edits, so the
                ' user has to confirm AskAdd first. Any other answer keeps the current voucher.
                If bekle Then
                    If Msg.Sor(Msg.AskAdd, True) = Windows.Forms.DialogResult.OK Then Else Exit Sub
                End If
                ' Only the first selected result is used. Its FisRefNo is handed to EskiCariFis,
                ' which loads that voucher into the form.
                EskiCariFis(Liste.Result(0).FisRefNo)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnYazdir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYazdir.ItemClick
        Try
            If Yetki.Cari(Obredex.Yetki.Cari.FisYazdir, True) = True Then Else Exit Sub

            ' The design list opens for the Cari module with the trimmed reference number of the
            ' loaded voucher. The last two arguments are passed as empty strings.
            Dim dizayn As New FrmListDizaynTip(Enums.Design.Moduller.Cari, txtcarfisrefno.Text.Trim, "", "")
            dizayn.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnYeni_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeni.ItemClick
        Try
            If Yetki.Cari(Obredex.Yetki.Cari.FisEkle, True) = True Then Else Exit Sub
            Dim yeni As New FrmCarFisTipList()
            ' Same confirmation pattern as the list button. The chosen type's FisTipNo becomes the
            ' type of the new voucher passed to yenicarifis.
            If yeni.ShowDialog = Windows.Forms.DialogResult.OK Then
                If bekle Then
                    If Msg.Sor(Msg.AskAdd, True) = Windows.Forms.DialogResult.OK Then Else Exit Sub
                End If
                yenicarifis(yeni.Result(0).FisTipNo)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtcarfistar_TextChanged(sender As Object, e As EventArgs) Handles txtcarfistar.TextChanged
        Try
            ' A reference number that is empty or "0" counts as a voucher that has not been saved
            ' yet. Delete, Print, the four navigation buttons and record info are enabled only
            ' when there is a real reference number.
            If txtcarfisrefno.Text.Trim = "" Or txtcarfisrefno.Text.Trim = "0" Then
                btnSil.Enabled = False
                btnYazdir.Enabled = False
                btnIlk.Enabled = False
                btnSon.Enabled = False
                btnOnceki.Enabled = False
                btnSonraki.Enabled = False
                btnKayitBilgisi.Enabled = False
            Else
                btnSil.Enabled = True
                btnYazdir.Enabled = True
                btnIlk.Enabled = True
                btnSon.Enabled = True
                btnOnceki.Enabled = True
                btnSonraki.Enabled = True
                btnKayitBilgisi.Enabled = True
            End If
            ' Every change to the date text marks the form dirty. After that, closing, navigating,
            ' listing or starting a new voucher will ask for confirmation.
            bekle = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnYapistir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYapistir.ItemClick
    End Sub

    Private Sub btnYeniCari_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniCari.ItemClick
        Try
            If Yetki.Cari(Obredex.Yetki.Cari.KartEkle, True) = True Then Else Exit Sub
            ' Opens a blank account card as PotType.Musteri. It is shown modelessly, so the
            ' voucher form stays usable.
            Dim Cari As New FrmCariKart(Enums.Moduller.Cari, FrmCariKart.PotType.Musteri)
            Cari.Yeni_carkart()
            Cari.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSeciliCari_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeciliCari.ItemClick
        Try
            ' The emptiness check uses the untrimmed text, while the code passed to Eski_carkart
            ' is trimmed.
            If txtcarfiscarkod.Text <> "" Then
                Dim Cari As New FrmCariKart(Enums.Moduller.Cari, FrmCariKart.PotType.Musteri)
                Cari.Eski_carkart(txtcarfiscarkod.Text.Trim)
                Cari.Show()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisaVer.ItemClick
        Try
            ' The export form receives the lines grid view itself, together with the title text.
            Dim export As New FrmExport(GridViewCariFisKalem, "Cari Fiş Listesi")
            export.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSil.ItemClick
        Try
            If Yetki.Cari(Obredex.Yetki.Cari.FisSil, True) = True Then Else Exit Sub

            ' Only a completely empty reference number is rejected here. The "0" case is already
            ' covered because the Delete button is disabled for it.
            If txtcarfisrefno.Text = "" Then
                Msg.Mesaj("Silinecek Kayıt Bulunamadı ...", True)
                Exit Sub
            End If
            ' Deletion goes ahead only if the user answers OK to AskDelete and then answers
            ' anything other than OK to the second question, which asks whether to cancel the
            ' operation.
            If Msg.Sor(Msg.AskDelete, True) = Windows.Forms.DialogResult.OK Then
                If Msg.Sor("İşlemi Kesmek İster Misiniz ...", True) = Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            ' SqlConnection.Open throws if the connection is already open, so Baglan is closed
            ' first and then reopened before the transaction starts.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            Dim Tran As SqlTransaction = Baglan.BeginTransaction()
            ' A command on a connection with a pending transaction must carry that transaction,
            ' otherwise SqlClient refuses to execute it.
            cmd.Transaction = Tran
            Try
                Dim obredexGenel As New Obredex.Data.Eta.Genel(cmd)
                ' GetLockTable and SetLockTable run on the same command and transaction as
                ' DeleteCariFis, with the delete between them. Any failure in these steps lands in
                ' the inner catch before Commit.
                obredexGenel.GetLockTable(Enums.Moduller.Cari)
                Dim Cari As New Obredex.Data.Eta.Manage.ManageCari(cmd, Islemler.MasterName, Islemler.KulKod)
                Cari.DeleteCariFis(txtcarfisrefno.Text.Trim)
                obredexGenel.SetLockTable(Enums.Moduller.Cari)
                Tran.Commit()
                ' This runs only after Commit, so the form is reset to a new voucher of the same
                ' type only once the deletion has been committed.
                yenicarifis(TipFis.CARFTNO)
                Msg.Mesaj(Msg.Deleted, False)
                txtcarfistar.Focus()
            Catch ex As Exception
                Try
                    ' Rollback has its own Try block so that a rollback failure cannot replace the
                    ' original exception, which is the one reported.
                    Tran.Rollback()
                Catch ex3 As Exception
                End Try
                Msg.Hata(ex)
            End Try
        Catch ex As Exception
            ' The outer catch closes Baglan for failures that happen outside the inner transaction
            ' block, such as a failed Open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub FrmCarFis_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Closing is cancelled only when bekle is True and the user does not confirm
            ' AskCloseSave. In every other case the form closes.
            If bekle Then
                If Msg.Sor(Msg.AskCloseSave, True) = Windows.Forms.DialogResult.OK Then
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
            Else
                e.Cancel = False
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnDisardanAl_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisardanAl.ItemClick
        Try
            Dim import As New FrmImports(GridViewCariFisKalem, Enums.Moduller.Cari)
            import.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtcarfiscarkarsikod_KeyDown(sender As Object, e As KeyEventArgs) Handles txtcarfiscarkarsikod.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' The sender is cast to ButtonEdit to read its trimmed text. Pressing Enter with
                ' empty text does nothing.
                Dim txt As String = TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Text.Trim()
                If txt <> "" Then
                    ' edt is True when the event comes from txtcarfiscarkarsikod. CariGetir
                    ' receives it as its second argument.
                    Dim edt As Boolean = (TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Name.ToString = txtcarfiscarkarsikod.Name)
                    CariGetir(txt, edt)
                End If

            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opening this submenu re-checks the main and counter account codes against CARKART, using the
    ''' restriction text from CariKartSorguKisit. The related card and statement items are enabled
    ''' only for codes that exist. For example, an empty code disables its two items without running
    ''' a query, and a code whose count is 0 also disables them.
    ''' </summary>
    Private Sub BarSubItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem1.ItemClick
        Try
            Dim scarkod As String = txtcarfiscarkod.Text.Trim()
            Dim scarkodkarsi As String = txtcarfiscarkarsikod.Text.Trim()

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            Dim SorguKisit As String = CariKartSorguKisit()
            If scarkod <> "" Then
                ' The company database name is concatenated into the table path. The account code
                ' goes in as the @CARKOD parameter, and the parameters are cleared first so the
                ' same command can be reused for the counter account.
                cmd.CommandText = "select COUNT(*) from " & Islemler.SirketName & "..CARKART WHERE 1=1 " & SorguKisit & " AND CARKOD=@CARKOD"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CARKOD", scarkod)
                Dim Sayac As Integer = cmd.ExecuteScalar
                If Sayac > 0 Then
                    btnSeciliCari.Enabled = True
                    btnSeciliMusteriHesapEkstresi.Enabled = True
                Else
                    btnSeciliCari.Enabled = False
                    btnSeciliMusteriHesapEkstresi.Enabled = False
                End If
            Else
                btnSeciliCari.Enabled = False
                btnSeciliMusteriHesapEkstresi.Enabled = False
            End If
            If scarkodkarsi <> "" Then
                cmd.CommandText = "select COUNT(*) from " & Islemler.SirketName & "..CARKART WHERE 1=1 " & SorguKisit & " AND CARKOD=@CARKOD"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CARKOD", scarkodkarsi)
                Dim Sayac As Integer = cmd.ExecuteScalar
                If Sayac > 0 Then
                    btnSeciliKarsiMusteriBilgileri.Enabled = True
                    btnSeciliKarMusteriHesapEkstresi.Enabled = True
                Else
                    btnSeciliKarsiMusteriBilgileri.Enabled = False
                    btnSeciliKarMusteriHesapEkstresi.Enabled = False
                End If
            Else
                btnSeciliKarsiMusteriBilgileri.Enabled = False
                btnSeciliKarMusteriHesapEkstresi.Enabled = False
            End If
            ' Same rule as the date handler: record info needs a reference number other than empty
            ' or "0".
            If txtcarfisrefno.Text.Trim = "" Or txtcarfisrefno.Text.Trim = "0" Then
                btnKayitBilgisi.Enabled = False
            Else
                btnKayitBilgisi.Enabled = True
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        Finally
            ' The Finally block closes Baglan whether or not either query failed.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        End Try
    End Sub

    Private Sub btnKayitBilgisi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKayitBilgisi.ItemClick
        Try
            If txtcarfisrefno.Text.Trim = "" Then Exit Sub
            ' CInt throws on a reference number that is not numeric. That exception is caught and
            ' reported instead of opening the form.
            Dim kayitbilgi As New FrmKayitBilgi(Enums.Moduller.Cari, CInt(txtcarfisrefno.Text.Trim), "")
            kayitbilgi.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four navigation buttons and picks its query by e.Item.Name. Every
    ''' query stays within the current voucher type. With current reference 120, Next takes the
    ''' smallest CARFISREFNO above 120 and Previous takes the largest below 120. First and Last
    ''' ignore the current number, although the parameter is still added.
    ''' </summary>
    Private Sub btnIlk_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnIlk.ItemClick, btnSon.ItemClick, btnSonraki.ItemClick, btnOnceki.ItemClick
        Try
            If bekle Then
                If Msg.Sor(Msg.AskAdd, True) = Windows.Forms.DialogResult.OK Then Else Exit Sub
            End If
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            Dim oku As SqlDataReader
            cmd.Parameters.AddWithValue("@CARFISTIPI", txtCarFisTipi.Text.Trim)
            cmd.Parameters.AddWithValue("@CARFISREFNO", txtcarfisrefno.Text.Trim)
            Select Case e.Item.Name
                Case btnIlk.Name
                    cmd.CommandText = "select TOP 1 CARFISREFNO from " & Islemler.SirketName & "..CARFIS WITH(NOLOCK) WHERE CARFISTIPI=@CARFISTIPI ORDER BY CARFISREFNO ASC"
                Case btnSon.Name
                    cmd.CommandText = "select TOP 1 CARFISREFNO from " & Islemler.SirketName & "..CARFIS WITH(NOLOCK) WHERE CARFISTIPI=@CARFISTIPI ORDER BY CARFISREFNO DESC"
                Case btnSonraki.Name
                    cmd.CommandText = "select TOP 1 CARFISREFNO from " & Islemler.SirketName & "..CARFIS WITH(NOLOCK) WHERE CARFISREFNO>@CARFISREFNO AND CARFISTIPI=@CARFISTIPI ORDER BY CARFISREFNO ASC"
                Case btnOnceki.Name
                    cmd.CommandText = "select TOP 1 CARFISREFNO from " & Islemler.SirketName & "..CARFIS WITH(NOLOCK) WHERE CARFISREFNO<@CARFISREFNO AND CARFISTIPI=@CARFISTIPI ORDER BY CARFISREFNO  DESC"
            End Select
            oku = cmd.ExecuteReader
            If oku.Read Then
                ' The string is assigned to an Integer through implicit conversion. The reader and
                ' the connection are closed before EskiCariFis runs.
                Dim Refno As Integer = oku("CARFISREFNO").ToString()
                oku.Close()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                EskiCariFis(Refno)
            Else
                oku.Close()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                ' No row means there is no voucher of this type further in that direction, or
                ' there is none of this type at all.
                Msg.Mesaj("Kayıt Bulunamadı ...", True)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub carisec_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles carisec.ButtonClick
        Try
            Dim kart As New FrmListCarKart(True)
            ' The search box is prefilled with the focused line's account code. The
            ' null-conditional operator leaves it Nothing when the cell is empty.
            Dim prevcar As String = GridViewCariFisKalem.GetFocusedRowCellValue("CARHARCARKOD")?.ToString.Trim
            kart.txtAra.Text = prevcar
            If kart.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' yanbekle is True only while the two cells are written from the picker result.
                yanbekle = True
                GridViewCariFisKalem.SetFocusedRowCellValue("CARHARCARKOD", kart.Result(0).CarKod.Trim)
                GridViewCariFisKalem.SetFocusedRowCellValue("CARHARCARUNVAN", kart.Result(0).Unvan1)
                yanbekle = False
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtcarfisevrakno1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtcarfisevrakno1.ButtonClick
        Try
            If txtcarfisevrakno1.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Fiş No Giriniz ...", True)
                Exit Sub
            End If
            If Msg.Sor("Tüm Kalemlerin Evrak Numaraları Değiştirilecek Emin misiniz ...", False) = Windows.Forms.DialogResult.OK Then
                Dim i As Integer
                ' Copies the header document number into CARHAREVRAKNO on every data row whose
                ' CARHARISTIPNO is not blank. For example, with three rows where one has a blank
                ' type, two rows are updated. DataRowCount counts data rows only, so the new-item
                ' row is not included.
                For i = 0 To GridViewCariFisKalem.DataRowCount - 1
                    If GridViewCariFisKalem.GetRowCellValue(i, "CARHARISTIPNO").ToString.Trim <> "" Then
                        GridViewCariFisKalem.SetRowCellValue(i, "CARHAREVRAKNO", txtcarfisevrakno1.Text.Trim)
                    End If
                Next
                ' Only a confirmed rewrite marks the form dirty.
                bekle = True
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSeciliMusteriHesapEkstresi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeciliMusteriHesapEkstresi.ItemClick
        Try
            If Yetki.Cari(Obredex.Yetki.Cari.Ekstre, True) = True Then Else Exit Sub

            Dim ekstre As New FrmRprCarEkstre
            ' The statement form is prepared in this order: Yeni, then TekCariGetir with the main
            ' account code, then CariEkstreGetir. Bekle is cleared before the form is shown, so it
            ' opens without unsaved-change prompts.
            ekstre.Yeni()
            ekstre.TekCariGetir(txtcarfiscarkod.Text)
            ekstre.CariEkstreGetir()
            ekstre.Bekle = False
            ekstre.Show()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Public Sub Eski_Entegre(id As Integer, modul As Enums.Moduller)
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            Dim refno As Integer
            Dim StrTable As String = ""
            ' Only Enums.Moduller.Muhasebe is mapped to a column, CARFISMUHREFNO, which holds the
            ' id linked from that module.
            Select Case modul
                Case Enums.Moduller.Muhasebe
                    StrTable = "CARFISMUHREFNO"
            End Select
            cmd.CommandText = "SELECT CARFISREFNO FROM " & Islemler.SirketName & "..CARFIS WITH(NOLOCK) WHERE " & StrTable & "='" & id & "'"
            ' When no voucher matches, ExecuteScalar returns Nothing and the ToString call throws.
            ' That exception is caught and reported.
            refno = cmd.ExecuteScalar.ToString
            EskiCariFis(refno)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSeciliKarsiMusteriBilgileri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeciliKarsiMusteriBilgileri.ItemClick
        Try
            If txtcarfiscarkarsikod.Text <> "" Then
                Dim Cari As New FrmCariKart(Enums.Moduller.Cari, FrmCariKart.PotType.Musteri)
                Cari.Eski_carkart(txtcarfiscarkarsikod.Text.Trim)
                Cari.Show()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSeciliKarMusteriHesapEkstresi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeciliKarMusteriHesapEkstresi.ItemClick
        Try
            If Yetki.Cari(Obredex.Yetki.Cari.Ekstre, True) = True Then Else Exit Sub
            Dim ekstre As New FrmRprCarEkstre
            ekstre.Yeni()
            ekstre.TekCariGetir(txtcarfiscarkarsikod.Text)
            ' Unlike the main-account statement, this one is filled by calling the statement
            ' form's own btnListe_ItemClick, passing this handler's sender and e.
            ekstre.btnListe_ItemClick(sender, e)
            ekstre.Bekle = False
            ekstre.Show()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves three user-code editors. The picked KulKod is written into whichever
    ''' editor raised the click.
    ''' </summary>
    Private Sub txtcarfishazkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtcarfishazkod.ButtonClick, txtcarfisonaykod.ButtonClick, txtcarfiskontkod.ButtonClick
        Try
            Dim list As New FrmListKulKart
            If list.ShowDialog = Windows.Forms.DialogResult.OK Then
                TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Text = list.Result(0).KulKod
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

End Class
