' Builds the criteria side of a report form over CARKART-based data. It provides pickers that fill
' special-code boxes from a dialog, and looks up the second account code when Enter is pressed. It
' also styles the result grid so that "Nakli Yekun" and "Toplam" rows stand out, and resets every
' criterion to its default. Listing is handed to CariEkstreGetir, while Yeni restores the starting
' state used by the Temizle button.
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Editors
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon.Obredex.Enums
Imports ObredexForms
Partial Public Class FrmRprCarEkstre
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One handler serves ten ButtonEdits. Each edit's Tag must hold an integer, which is passed
    ''' with Moduller.CariHesaplar to FrmListOzkod. On OK, the OzKod of the first result goes into
    ''' the edit that raised the event. A Tag that cannot be converted with CInt throws, and
    ''' Msg.Hata reports it.
    ''' </summary>
    Private Sub txtOzelKod1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOzelKod15.ButtonClick, txtOzelKod14.ButtonClick, txtOzelKod13.ButtonClick, txtOzelKod12.ButtonClick, txtOzelKod11.ButtonClick, txtOzelKod25.ButtonClick, txtOzelKod24.ButtonClick, txtOzelKod23.ButtonClick, txtOzelKod22.ButtonClick, txtOzelKod21.ButtonClick
        Try
            Using frm As New FrmListOzkod(CInt(TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Tag), Moduller.CariHesaplar)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Text = frm.Result(0).OzKod
                End If
            End Using
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The lookup runs only on Enter with non-empty text. A match replaces the typed text with the
    ''' stored CARKOD and fills txtCarUnvan2. With no match, both boxes keep their current text.
    ''' </summary>
    Private Sub txtCarKod2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCarKod2.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If Not txtCarKod2.Text = "" Then
                    ' Closing an already open connection first avoids the error SqlConnection
                    ' raises when Open is called on an open connection.
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Baglan.Open()
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = Baglan
                    ' The company name is joined into a three-part table name, while the account
                    ' code itself travels as the @CARKOD parameter.
                    cmd.CommandText = "SELECT TOP 1 CARKOD,CARUNVAN FROM  " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) " &
                                       " WHERE CARKOD=@CARKOD"
                    cmd.Parameters.AddWithValue("@CARKOD", txtCarKod2.Text)
                    Using _rdget As SqlClient.SqlDataReader = cmd.ExecuteReader
                        If _rdget.Read Then
                            txtCarKod2.Text = _rdget("CARKOD")
                            txtCarUnvan2.Text = _rdget("CARUNVAN")
                            _rdget.Close()
                        Else
                            _rdget.Close()
                        End If
                    End Using
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Whole rows are coloured by their TARIH text: Salmon for "Nakli Yekun" and LightGreen for
    ''' "Toplam". Negative row handles are skipped, and errors raised while painting are swallowed
    ''' without a message.
    ''' </summary>
    Private Sub GridViewDetay_RowStyle(sender As Object, e As RowStyleEventArgs) Handles GridViewDetay.RowStyle
        Try
            If e.RowHandle >= 0 Then
                Dim tarih As String = GridViewDetay.GetRowCellValue(e.RowHandle, "TARIH")
                If tarih = "Nakli Yekun" Then
                    e.Appearance.BackColor = Color.Salmon
                ElseIf tarih = "Toplam" Then
                    e.Appearance.BackColor = Color.LightGreen
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A single shared bold font is reused for every styled cell, so painting does not create a new
    ''' Font object per cell.
    ''' </summary>
    Private Shared ReadOnly fntKalin As New Font("Tahoma", 8.25F, FontStyle.Bold)

    ''' <summary>
    ''' Only the TARIH cell of the same two row kinds is made bold, adding to the row colour set in
    ''' RowStyle. A Nothing cell value makes ToString throw, and that error is ignored silently.
    ''' </summary>
    Private Sub GridViewDetay_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridViewDetay.RowCellStyle
        Try
            If e.RowHandle >= 0 Then
                If e.Column.FieldName = "TARIH" Then
                    If e.CellValue.ToString = "Nakli Yekun" Or e.CellValue.ToString = "Toplam" Then
                        e.Appearance.Font = fntKalin
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnTemizle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTemizle.ItemClick
        Try
            Yeni()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Dates are set to the first and last day of the current year. The code boxes, the second
    ''' account's boxes and all ten special codes are cleared. Every item in the three checked lists
    ''' is ticked, so the default selection is everything. The grid is emptied, the criteria tab is
    ''' shown, focus goes to txtCarKod and Bekle is set to False.
    ''' </summary>
    Public Sub Yeni()
        Try
            txtIlkTar.EditValue = DateSerial(Year(Date.Now), 1, 1)
            txtSonTar.EditValue = DateSerial(Year(Date.Now), 12, 31)
            txtCarKod.Text = ""
            txtCarUnvan.Text = ""
            txtCarKod2.Text = ""
            txtCarUnvan2.Text = ""

            txtOzelKod11.Text = ""
            txtOzelKod12.Text = ""
            txtOzelKod13.Text = ""
            txtOzelKod14.Text = ""
            txtOzelKod15.Text = ""

            txtOzelKod21.Text = ""
            txtOzelKod22.Text = ""
            txtOzelKod23.Text = ""
            txtOzelKod24.Text = ""
            txtOzelKod25.Text = ""

            XtraTabControl1.SelectedTabPage = tabKriterler

            GridControl1.DataSource = ""

            For i As Integer = 0 To CheckedListBoxFisTipleri.Items.Count - 1
                CheckedListBoxFisTipleri.SetItemChecked(i, True)
            Next

            For i As Integer = 0 To CheckedListBoxIslemCinsi.Items.Count - 1
                CheckedListBoxIslemCinsi.SetItemChecked(i, True)
            Next

            For i As Integer = 0 To chkModuller.Items.Count - 1
                chkModuller.SetItemChecked(i, True)
            Next

            txtCarKod.Focus()
            Bekle = False
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Being Public, this handler can also be called from outside the form. Any error from
    ''' CariEkstreGetir is reported through Msg.Hata.
    ''' </summary>
    Public Sub btnListe_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnListe.ItemClick
        Try
            CariEkstreGetir()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
