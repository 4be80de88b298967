' Event handlers for the header editors and line grid of FrmCarFis. Picker buttons fill header
' fields from list dialogs. Degistir copies a header currency value into every filled grid line.
' Ctrl+B in the grid reads an account balance through the shared Baglan connection and writes it
' to the focused line. Text changes set the form-level bekle flag. The txtcarfiskaynak value
' decides which form the reference buttons open. txtcarfiskaynak_EditValueChanged enables or
' disables those buttons from Islemler.Config(0), ahead of the clicks that use them.
Imports ObredexCommon.Obredex
Imports System.Linq.Expressions
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class FrmCarFis
    Inherits DevExpress.XtraEditors.XtraForm

#Region "TextBox KeyDown Events"

    ''' <summary>
    ''' On OK only item 0 of the dialog's Result is read, and its ISYKOD becomes the field text.
    ''' Cancelling leaves the field unchanged.
    ''' </summary>
    Private Sub txtcarfisisykod_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtcarfisisykod.ButtonClick
        Try
            Dim frm As New ObredexForms.FrmListIsyeri(True)
            If frm.ShowDialog() = DialogResult.OK Then
                txtcarfisisykod.Text = frm.Result.Item(0).ISYKOD
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The sender's Name picks which header editor supplies the value, which grid column receives
    ''' it (Tabl) and the wording of the confirmation. A blank or Nothing source shows a message and
    ''' returns before any prompt. Only lines with a non-blank CARHARISTIPNO are changed. It is
    ''' reached from button 1 of txtcarfisdovkur.
    ''' </summary>
    Sub Degistir(sender As Object)
        Try
            Dim Mesaj As String = ""
            Dim Deger As String = ""
            Dim Tabl As String = ""

            ' The sender is read late-bound, so any control with a Name property works here, and
            ' the cases compare that name against the three currency editors.
            Dim _kontrol = sender.name
            Select Case _kontrol
                Case txtcarfisdovkod.Name
                    If txtcarfisdovkod.EditValue Is Nothing Or txtcarfisdovkod.Text = "" Then
                        Msg.Mesaj("Lütfen Döviz Kodu Girişi Sağlayınız ...", True)
                        Exit Sub
                    Else
                        Deger = txtcarfisdovkod.Text.Trim
                    End If
                    Tabl = "CARHARDOVKOD"
                    Mesaj = "Döviz Kodlarını"
                Case txtcarfisdovtur.Name
                    If txtcarfisdovtur.EditValue Is Nothing Or txtcarfisdovtur.Text = "" Then
                        Msg.Mesaj("Lütfen Döviz Türü Girişi Sağlayınız ...", True)
                        Exit Sub
                    Else
                        Deger = txtcarfisdovtur.Text.Trim
                    End If
                    Tabl = "CARHARDOVTUR"
                    Mesaj = "Döviz Türlerini"
                Case txtcarfisdovkur.Name
                    If txtcarfisdovkur.EditValue Is Nothing Or txtcarfisdovkur.Text = "" Then
                        Msg.Mesaj("Lütfen Döviz Kuru Girişi Sağlayınız ...", True)
                        Exit Sub
                    Else
                        ' Unlike code and type, the rate takes EditValue rather than trimmed Text.
                        ' It is converted to String when stored in Deger.
                        Deger = txtcarfisdovkur.EditValue
                    End If
                    Tabl = "CARHARDOVKUR"
                    Mesaj = "Döviz Kurlarını"
            End Select

            ' Grid rows change only when Msg.Sor returns OK. Any other answer leaves all lines
            ' untouched.
            If Msg.Sor("Tüm " & Mesaj & " Değiştirmek İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                ' Row handles 0 to DataRowCount-1 cover the data rows. For example, three rows
                ' whose CARHARISTIPNO values are "A", "" and "B" get the new value in the first
                ' and third rows only.
                For i = 0 To GridViewCariFisKalem.DataRowCount - 1
                    Dim istipno As String = GridViewCariFisKalem.GetRowCellValue(i, "CARHARISTIPNO").ToString.Trim
                    If istipno <> "" Then
                        GridViewCariFisKalem.SetRowCellValue(i, Tabl, Deger)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Button 0 opens the rate history list, dated from txtcarfisdovtar or from Now when that field
    ''' is empty. On OK it fills date, code, rate and type from item 0. Button 1 passes the editor
    ''' to Degistir to push the rate into the lines.
    ''' </summary>
    Private Sub txtcarfisdovkur_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtcarfisdovkur.ButtonClick
        Try
            If e.Button.Index = 0 Then
                Dim frm As New ObredexForms.FrmListDovKurGecmis(If(txtcarfisdovtar.EditValue Is Nothing Or txtcarfisdovtar.Text = "", Now, CDate(txtcarfisdovtar.EditValue)))
                If frm.ShowDialog = DialogResult.OK Then
                    txtcarfisdovtar.EditValue = frm.Result.Item(0).DovTar
                    txtcarfisdovkod.EditValue = frm.Result.Item(0).DovKod
                    txtcarfisdovkur.EditValue = frm.Result.Item(0).DovKur
                    txtcarfisdovtur.EditValue = frm.Result.Item(0).DovTur
                End If
            ElseIf e.Button.Index = 1 Then
                Degistir(sender)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both EditorKeyDown and KeyDown are handled, so Ctrl+B works whether or not a cell editor is
    ''' open. The account code comes from the pending EditingValue when the focused column is
    ''' CARHARCARKOD and an edit is in progress, because the typed code is not yet stored in the
    ''' row. Otherwise it comes from the row's saved CARHARCARKOD.
    ''' </summary>
    Private Sub GridControl1_EditorKeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.EditorKeyDown, GridControl1.KeyDown
        Try
            If e.KeyCode = Keys.B And e.Control = True Then
                Dim CariKOD As String = ""
                If GridViewCariFisKalem.FocusedColumn.FieldName = "CARHARCARKOD" Then
                    If GridViewCariFisKalem.EditingValue Is Nothing Then
                        CariKOD = GridViewCariFisKalem.GetFocusedRowCellValue("CARHARCARKOD").ToString.Trim
                    Else
                        CariKOD = GridViewCariFisKalem.EditingValue.ToString
                    End If
                Else
                    CariKOD = GridViewCariFisKalem.GetFocusedRowCellValue("CARHARCARKOD").ToString.Trim
                End If

                ' A blank account code skips the query, and the line keeps its amounts.
                If CariKOD <> "" Then
                    ' Baglan is shared, so it is closed first if open, because Open on an already
                    ' open SqlConnection throws. It is closed again after the query.
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Baglan.Open()
                    Dim Komut As New SqlClient.SqlCommand
                    Komut.Connection = Baglan

                    ' The batch reads CARBAKIYE for the code from the CARKART table in the
                    ' database named by Islemler.SirketName, with any extra condition from
                    ' CariKartSorguKisit. ISNULL(@BAKIYE,0) makes an unknown code return 0 rather
                    ' than no row. Only the account code is a parameter; the database name and
                    ' condition are joined into the text.
                    Komut.CommandText = "declare @BAKIYE NUMERIC(28,9)" &
                        vbLf & " SELECT @BAKIYE=CARBAKIYE FROM " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " & CariKartSorguKisit() & " AND CARKOD=@CARKOD" &
                        vbLf & "SELECT ISNULL(@BAKIYE,0) AS BAKIYE"
                    Komut.Parameters.AddWithValue("@CARKOD", CariKOD)
                    ' ExecuteScalar returns the single BAKIYE column, which is converted to
                    ' Decimal.
                    Dim Baki As Decimal = Komut.ExecuteScalar

                    If Baglan.State = ConnectionState.Open Then Baglan.Close()

                    ' A debit balance goes in as a credit and a credit balance as a debit, so the
                    ' line closes the balance. For example, 250 writes a credit of 250 and -250 a
                    ' debit of 250.
                    If Baki > 0 Then
                        GridViewCariFisKalem.SetFocusedRowCellValue("CARHARALACAK", Baki)
                    Else
                        ' A balance of exactly 0 also takes this branch and writes a debit of 0.
                        GridViewCariFisKalem.SetFocusedRowCellValue("CARHARBORC", Baki * (-1))
                    End If
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

#End Region

#Region "Extra Click Events"

    ''' <summary>
    ''' Clearing the account code also clears the title and passes the empty code to
    ''' UserCariBakiye1.Getir. Any change, empty or not, sets bekle to True.
    ''' </summary>
    Private Sub txtcarfiscarkod_TextChanged(sender As Object, e As EventArgs) Handles txtcarfiscarkod.TextChanged
        Try
            If txtcarfiscarkod.Text.Trim = "" Then
                txtcarfiscarunvan.Text = ""
                UserCariBakiye1.Getir(txtcarfiscarkod.Text.Trim)
            End If
            bekle = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the account code field but for the counter account. Clearing it blanks only its
    ''' title, with no balance refresh.
    ''' </summary>
    Private Sub txtcarfiscarkarsikod_TextChanged(sender As Object, e As EventArgs) Handles txtcarfiscarkarsikod.TextChanged
        Try
            If txtcarfiscarkarsikod.Text.Trim = "" Then
                txtcarfiscarkarsiunvan.Text = ""
            End If
            bekle = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One handler for all the listed header editors. Its only effect is setting bekle to True. The
    ''' two account code fields set it in their own handlers instead.
    ''' </summary>
    Private Sub Bekle_textchanged(sender As Object, e As EventArgs) _
        Handles txtcarfisisykod.TextChanged, txtcarfismasmer.TextChanged, txtcarfisaciklama3.TextChanged, _
                txtcarfisaciklama2.TextChanged, txtcarfisaciklama1.TextChanged, txtcarfisonaykod.TextChanged, _
                txtcarfisonaytar.TextChanged, txtcarfisonaynot.TextChanged, txtcarfiskontkod.TextChanged, _
                txtcarfiskonttar.TextChanged, txtcarfiskontnot.TextChanged, txtcarfishaznot.TextChanged, _
                txtcarfishaztar.TextChanged, txtcarfishazkod.TextChanged, txtcarfiskartdovtop.TextChanged, _
                txtcarfisdovtar.TextChanged, txtcarfisdovkod.TextChanged, txtcarfisdovtur.TextChanged, _
                txtcarfisozkod1.TextChanged, txtcarfisozkod2.TextChanged, txtcarfisozkod3.TextChanged, _
                txtcarfistar.TextChanged, txtcarfisevrakno2.TextChanged, txtcarfisevrakno3.TextChanged, _
                txtcarfisevrakno1.TextChanged, txtcarfisdovkur.TextChanged
        Try
            bekle = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A blank or "0" reference means there is no linked record, so a message is shown and nothing
    ''' opens. Button 0 opens the source record named by txtcarfiskaynak in a maximized form. Any
    ''' other button opens FrmListDizaynTip for that module with the same reference.
    ''' </summary>
    Private Sub txtcarfiskarrefno_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtcarfiskarrefno.ButtonClick
        Try
            If txtcarfiskarrefno.Text.Trim = "" Or txtcarfiskarrefno.Text.Trim = "0" Then
                Msg.Mesaj("Cari Fiş Bağlantısı Bulunamadı ...", True)
                Exit Sub
            End If

            If e.Button.Index = 0 Then
                Select Case txtcarfiskaynak.EditValue
                    ' Each module form opens only when its flag in Islemler.Config(0) is True.
                    ' When the flag is False the click does nothing.
                    Case Enums.Moduller.Faturalar 'Fatura
                        If Islemler.Config(0).MdlFatura = True Then
                            Dim frm As New ObredexFaturaForms.FrmFatura
                            frm.WindowState = FormWindowState.Maximized
                            frm.EskiFatura(txtcarfiskarrefno.Text.Trim)
                            frm.Show()
                        End If
                    Case Enums.Moduller.Irsaliyeler     'irsaliye
                        If Islemler.Config(0).MdlIrsaliye = True Then
                            Dim frm As New ObredexIrsaliyeForms.FrmIrsaliye
                            frm.WindowState = FormWindowState.Maximized
                            frm.eski_irsaliye(txtcarfiskarrefno.Text.Trim)
                            frm.Show()
                        End If
                    Case Enums.Moduller.BankaFisleri    'Banka Fişleri
                        If Islemler.Config(0).MdlFinansBanka = True Then
                            Dim frm As New ObredexBankaForms.FrmBankaFis
                            frm.WindowState = FormWindowState.Maximized
                            frm.eski_banka_fisi(txtcarfiskarrefno.Text.Trim)
                            frm.Show()
                        End If
                    Case Enums.Moduller.KasaFisleri    'Kasa Fişleri
                        If Islemler.Config(0).MdlFinansKasa = True Then
                            Dim frm As New ObredexKasaForms.FrmKasaFis
                            frm.WindowState = FormWindowState.Maximized
                            frm.eski_kasa_fisi(txtcarfiskarrefno.Text.Trim)
                            frm.Show()
                        End If
                    ' A source of CariFisleri opens a new instance of this same form with no
                    ' module flag check and loads it through EskiCariFis.
                    Case Enums.Moduller.CariFisleri    'Cari Fişler
                        Dim frm As New FrmCarFis
                        frm.WindowState = FormWindowState.Maximized
                        frm.EskiCariFis(txtcarfiskarrefno.Text.Trim)
                        frm.Show()
                End Select
            Else
                ' This branch has no CariFisleri case, so for that source, or for any source
                ' outside the four listed, the click does nothing.
                Select Case txtcarfiskaynak.EditValue
                    Case Enums.Moduller.Faturalar 'Fatura
                        Dim frm As New ObredexForms.FrmListDizaynTip(Enums.Design.Moduller.Fatura, txtcarfiskarrefno.Text.Trim, "", "")
                        frm.Show()
                    Case Enums.Moduller.Irsaliyeler     'irsaliye
                        Dim frm As New ObredexForms.FrmListDizaynTip(Enums.Design.Moduller.Irsaliye, txtcarfiskarrefno.Text.Trim, "", "")
                        frm.Show()
                    Case Enums.Moduller.BankaFisleri    'Banka Fişleri
                        Dim frm As New ObredexForms.FrmListDizaynTip(Enums.Design.Moduller.BankaFisi, txtcarfiskarrefno.Text.Trim, "", "")
                        frm.Show()
                    Case Enums.Moduller.KasaFisleri    'Kasa Fişleri
                        Dim frm As New ObredexForms.FrmListDizaynTip(Enums.Design.Moduller.KasaFisi, txtcarfiskarrefno.Text.Trim, "", "")
                        frm.Show()
                End Select
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region

    Private Sub XtraTabControl1_Click(sender As Object, e As EventArgs) Handles XtraTabControl1.Click

    End Sub

    ''' <summary>
    ''' Both reference buttons follow the module flag in Islemler.Config(0) for the chosen source,
    ''' on when True and off when False. A source outside these four cases leaves the buttons as
    ''' they were.
    ''' </summary>
    Private Sub txtcarfiskaynak_EditValueChanged(sender As Object, e As EventArgs) Handles txtcarfiskaynak.EditValueChanged
        Try
            Select Case CInt(txtcarfiskaynak.EditValue)
                Case Enums.Moduller.Faturalar
                    If Islemler.Config(0).MdlFatura = True Then
                        txtcarfiskarrefno.Properties.Buttons(0).Enabled = True
                        txtcarfiskarrefno.Properties.Buttons(1).Enabled = True
                    Else
                        txtcarfiskarrefno.Properties.Buttons(0).Enabled = False
                        txtcarfiskarrefno.Properties.Buttons(1).Enabled = False
                    End If
                Case Enums.Moduller.Irsaliyeler
                    If Islemler.Config(0).MdlIrsaliye = True Then
                        txtcarfiskarrefno.Properties.Buttons(0).Enabled = True
                        txtcarfiskarrefno.Properties.Buttons(1).Enabled = True
                    Else
                        txtcarfiskarrefno.Properties.Buttons(0).Enabled = False
                        txtcarfiskarrefno.Properties.Buttons(1).Enabled = False
                    End If
                Case Enums.Moduller.KasaFisleri
                    If Islemler.Config(0).MdlFinansKasa = True Then
                        txtcarfiskarrefno.Properties.Buttons(0).Enabled = True
                        txtcarfiskarrefno.Properties.Buttons(1).Enabled = True
                    Else
                        txtcarfiskarrefno.Properties.Buttons(0).Enabled = False
                        txtcarfiskarrefno.Properties.Buttons(1).Enabled = False
                    End If
                Case Enums.Moduller.BankaFisleri
                    If Islemler.Config(0).MdlFinansBanka = True Then
                        txtcarfiskarrefno.Properties.Buttons(0).Enabled = True
                        txtcarfiskarrefno.Properties.Buttons(1).Enabled = True
                    Else
                        txtcarfiskarrefno.Properties.Buttons(0).Enabled = False
                        txtcarfiskarrefno.Properties.Buttons(1).Enabled = False
                    End If
                Case Else

            End Select
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Any button of txtcarfismuhrefno opens a new FrmMuhasebeFis, loads it through Eski with the
    ''' field's EditValue, and shows it modelessly.
    ''' </summary>
    Private Sub txtcarfismuhrefno_ButtonClick(sender As Object, e As ButtonPressedEventArgs) _
        Handles txtcarfismuhrefno.ButtonClick
        Try
            Dim fs As New ObredexMuhasebeForms.FrmMuhasebeFis
            fs.Eski(txtcarfismuhrefno.EditValue)
            fs.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

End Class
