' Handles the toolbar buttons and grid events for FrmRprCarEkstre. The handlers tick or clear the
' module check list, close the form, and open the print-design dialog. Most work revolves around
' the GridViewDetay detail view: it hides placeholder dates, gets its column captions from
' BaslikGetir, and on a double-click opens the row's source document. That document opens in its
' module's form only when that module is enabled in Islemler.Config(0).
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums
Imports ObredexForms


Partial Public Class FrmRprCarEkstre
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Both buttons share this handler, and the item's Tag picks the direction. "ModulIsaretle"
    ''' checks every entry in chkModuller and "ModulKaldir" clears every entry. Any other Tag leaves
    ''' the list untouched.
    ''' </summary>
    Private Sub btnModulTumIsaretle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnModulTumIsaretle.ItemClick, btnModulTumKaldir.ItemClick
        Try
            If e.Item.Tag = "ModulIsaretle" Then
                For i As Integer = 0 To chkModuller.Items.Count - 1
                    chkModuller.SetItemChecked(i, True)
                Next
            ElseIf e.Item.Tag = "ModulKaldir" Then
                For i As Integer = 0 To chkModuller.Items.Count - 1
                    chkModuller.SetItemChecked(i, False)
                Next
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub btnYazdir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYazdir.ItemClick
        Try

            ' DataRowCount counts only data rows. With an empty grid the user gets a message and
            ' the design dialog is never opened.
            If GridViewDetay.DataRowCount <= 0 Then
                Msg.Mesaj("Yazdırılacak Veri Bulunamadı ...", True)
                Exit Sub
            End If

            ' The dialog receives the RRCarEkstre design module and the trimmed txtCarKod text.
            ' The last two arguments are empty strings.
            Dim Frm As New FrmListDizaynTip(Design.Moduller.RRCarEkstre, txtCarKod.Text.Trim, "", "")
            Frm.ShowDialog()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    ''' <summary>
    ''' The same rule applies to all three date columns. Null or DBNull shows as blank, and so does
    ''' any date whose year is 1900, so 1900-01-01 displays empty. Every other date is shown as its
    ''' value. A value that CDate cannot convert throws, the empty Catch swallows it, and the grid
    ''' keeps its default text.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridViewDetay.CustomColumnDisplayText
        Try
            If e.Column.FieldName = "CARHARTAR" Then
                e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf e.Column.FieldName = "SIRLOGILKTAR" Then

                e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf e.Column.FieldName = "SIRLOGSONTAR" Then
                e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both editors share this handler. The cast on sender writes the first picked row's KulKod
    ''' into whichever editor's button was pressed. Closing the list without OK leaves that editor's
    ''' text unchanged.
    ''' </summary>
    Private Sub txtEkleyen_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtEkleyen.ButtonClick, txtGuncelleyen.ButtonClick
        Try
            Dim Frm As New FrmListKulKart
            If Frm.ShowDialog() = DialogResult.OK Then
                TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Text = Frm.Result(0).KulKod
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One Titles object for Moduller.Cari is queried three times, and data is replaced after each
    ''' call. The first two groups fill three column captions each, and the account group fills
    ''' five.
    ''' </summary>
    Public Sub BaslikGetir()
        Try
            Dim baslik As New Obredex.Data.Eta.Titles(Islemler.Command, Moduller.Cari)
            Dim data As Obredex.Data.Eta.Titles.IResult

            data = baslik.Islem(Obredex.Data.Eta.Titles.Type.FisOzKodlar)
            colCARFISOZKOD1.Caption = data.Saha1
            colCARFISOZKOD2.Caption = data.Saha2
            colCARFISOZKOD3.Caption = data.Saha3

            data = baslik.Islem(Obredex.Data.Eta.Titles.Type.FisAciklamalar)
            colCARFISACIKLAMA1.Caption = data.Saha1
            colCARFISACIKLAMA2.Caption = data.Saha2
            colCARFISACIKLAMA3.Caption = data.Saha3

            data = baslik.Islem(Obredex.Data.Eta.Titles.Type.HesapOzkodlar)
            colCAROZKOD1.Caption = data.Saha1
            colCAROZKOD2.Caption = data.Saha2
            colCAROZKOD3.Caption = data.Saha3
            colCAROZKOD4.Caption = data.Saha4
            colCAROZKOD5.Caption = data.Saha5

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    ''' <summary>
    ''' A handle of zero or more means a real data row is focused. Group rows and the new-item row
    ''' have negative handles, so they are skipped.
    ''' </summary>
    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try

            Try
                If GridViewDetay.FocusedRowHandle >= 0 Then
                    ' Both cells go through ToString and CInt. An empty or non-numeric cell
                    ' throws, and the inner Catch reports it.
                    Dim Kaynak = CInt(GridViewDetay.GetFocusedRowCellValue("CARHARKAYNAK").ToString)
                    Dim RefNo = CInt(GridViewDetay.GetFocusedRowCellValue("CARHARREFNO").ToString)
                    ' Each case opens its document form modally only when the matching Mdl flag in
                    ' Islemler.Config(0) is True. The CRM sources and any unlisted source do
                    ' nothing.
                    Select Case Kaynak
                        Case Moduller.Cari
                            If Islemler.Config(0).MdlCari = True Then
                                Dim Frm As New FrmCarFis
                                ' Cari documents load through EskiCariFis. The other forms use
                                ' Eski_Entegre, which also passes Moduller.Cari as the calling
                                ' module.
                                Frm.EskiCariFis(RefNo)
                                Frm.ShowDialog()
                            End If
                        Case Moduller.Fatura
                            If Islemler.Config(0).MdlFatura = True Then
                                Dim Frm As New ObredexFaturaForms.FrmFatura
                                Frm.Eski_Entegre(RefNo, Moduller.Cari)
                                Frm.ShowDialog()
                            End If
                        Case Moduller.Irsaliye
                            If Islemler.Config(0).MdlIrsaliye = True Then
                                Dim Frm As New ObredexIrsaliyeForms.FrmIrsaliye
                                Frm.Eski_Entegre(RefNo, Moduller.Cari)
                                Frm.ShowDialog()
                            End If
                        Case Moduller.FinansKasa
                            If Islemler.Config(0).MdlFinansKasa = True Then
                                Dim Frm As New ObredexKasaForms.FrmKasaFis
                                Frm.Eski_Entegre(RefNo, Moduller.Cari)
                                Frm.ShowDialog()
                            End If
                        Case Moduller.FinansBanka
                            If Islemler.Config(0).MdlFinansBanka = True Then
                                Dim Frm As New ObredexBankaForms.FrmBankaFis
                                Frm.Eski_Entegre(RefNo, Moduller.Cari)
                                Frm.ShowDialog()
                            End If
                        Case Moduller.CrmUrunSiparis 'CRM

                        Case Moduller.CrmTeklif 'CRM

                    End Select
                End If
            Catch ex As Exception
                Msg.Hata(ex)
            End Try

        Catch ex As Exception

        End Try
    End Sub
End Class
