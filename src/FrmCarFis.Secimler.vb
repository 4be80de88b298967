' Resolves codes typed into the FrmCarFis header fields and the GridViewCariFisKalem grid against
' the CARKART and MUHHESAP tables of the company database named by
' ObredexCommon.Islemler.SirketName. When the typed text does not pin down exactly one record, it
' opens a picker dialog instead. Grid edits go through yantopla, which fills the matching title
' column, keeps CARHARBORC and CARHARALACAK exclusive and then calls CariAltToplam. Header codes
' go through CariGetir, which fills a code/title text box pair and refreshes UserCariBakiye1. Each
' database step closes and reopens the shared Baglan connection first, and yanbekle is raised
' around each programmatic cell write. The remaining button handlers copy the first result of a
' list form into a header box or the focused grid row.
Imports DevExpress.Utils

Partial Public Class FrmCarFis
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Takes a grid CellValueChanged argument and branches on the edited column. e.Value is
    ''' converted with ToString, so a Nothing value raises an exception, which the Catch reports.
    ''' </summary>
    Sub yantopla(e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        Try
            Dim fld = e.Column.FieldName.ToString.Trim
            Dim cell = e.Value.ToString.Trim
            Select Case fld
                ' Account code cell: the text is matched as a substring of CARKOD + ' ' +
                ' CARUNVAN. For example, typing 120 matches a row whose code or title contains 120
                ' anywhere. Exactly one match fills the code and title directly; zero or several
                ' matches open FrmListCarKart with the text prefilled.
                Case "CARHARCARKOD"
                    If cell <> "" Then
                        ' Baglan is shared across the form, so it is closed if already open before
                        ' reopening, which gives a fresh open state for this command.
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Baglan.Open()
                        Dim CmdGetir As New SqlClient.SqlCommand
                        CmdGetir.Connection = Baglan
                        ' CariKartSorguKisit supplies an extra SQL fragment that follows WHERE
                        ' 1=1. The 1=1 lets the fragment start with AND, or be empty, without
                        ' breaking the syntax.
                        Dim Kisit = CariKartSorguKisit()
                        CmdGetir.Parameters.AddWithValue("@Ara", cell)
                        CmdGetir.CommandText = "select COUNT(*) FROM " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " & Kisit & " AND CARKOD + ' ' + CARUNVAN LIKE '%'+ @Ara +'%'"
                        Dim Count As Integer = CmdGetir.ExecuteScalar
                        ' Count is 0 or above 1: the text is ambiguous or unknown, so the user
                        ' chooses. If the dialog is cancelled, the typed code stays in the cell
                        ' and the title is left untouched.
                        If Count = 0 Or Count > 1 Then
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            Dim Frm As New FrmListCarKart(True)
                            Frm.txtAra.Text = cell
                            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                ' yanbekle is True only while these two writes run, marking them
                                ' as code-driven rather than typed by the user.
                                yanbekle = True
                                GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARKOD", Frm.Result(0).CarKod)
                                GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARUNVAN", Frm.Result(0).Unvan1)
                                yanbekle = False
                            End If
                        Else
                            ' Reuses the same command and @Ara parameter with an identical filter,
                            ' so the first row returned is the single row just counted.
                            CmdGetir.CommandText = "select top 1 CARKOD,CARUNVAN FROM " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " & Kisit & " AND CARKOD + ' ' + CARUNVAN LIKE '%'+ @Ara +'%'"
                            Dim DrGetir As SqlClient.SqlDataReader = CmdGetir.ExecuteReader
                            If DrGetir.Read Then
                                yanbekle = True
                                GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARKOD", DrGetir.Item("CARKOD").ToString.Trim)
                                GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARUNVAN", DrGetir.Item("CARUNVAN").ToString.Trim)
                                yanbekle = False
                                DrGetir.Close()
                                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            Else
                                DrGetir.Close()
                                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                Dim Frm As New FrmListCarKart(True)
                                Frm.txtAra.Text = cell

                                If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                    yanbekle = True
                                    GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARKOD", Frm.Result(0).CarKod.ToString)
                                    GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARUNVAN", Frm.Result(0).Unvan1.ToString)
                                    yanbekle = False
                                End If
                            End If
                        End If
                    Else
                        GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARUNVAN", "")
                    End If
                ' Same flow as the account code branch, but it writes the CARHARCARKARSIKOD and
                ' CARHARCARKARSIUNVAN columns.
                Case "CARHARCARKARSIKOD"
                    If cell <> "" Then
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Baglan.Open()
                        Dim CmdGetir As New SqlClient.SqlCommand
                        CmdGetir.Connection = Baglan
                        Dim Kisit = CariKartSorguKisit()
                        CmdGetir.Parameters.AddWithValue("@Ara", cell)
                        CmdGetir.CommandText = "select COUNT(*) FROM " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " & Kisit & " AND CARKOD + ' ' + CARUNVAN LIKE '%'+ @Ara +'%'"
                        Dim Count As Integer = CmdGetir.ExecuteScalar
                        If Count = 0 Or Count > 1 Then
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            Dim Frm As New FrmListCarKart(True)
                            Frm.txtAra.Text = cell
                            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                yanbekle = True
                                GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARKARSIKOD", Frm.Result(0).CarKod.ToString)
                                GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARKARSIUNVAN", Frm.Result(0).Unvan1.ToString)
                                yanbekle = False
                            End If
                        Else
                            CmdGetir.CommandText = "select top 1 CARKOD,CARUNVAN FROM " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " & Kisit & " AND CARKOD + ' ' + CARUNVAN LIKE '%'+ @Ara +'%'"
                            Dim DrGetir As SqlClient.SqlDataReader = CmdGetir.ExecuteReader
                            If DrGetir.Read Then
                                yanbekle = True
                                GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARKARSIKOD", DrGetir.Item("CARKOD").ToString.Trim)
                                GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARKARSIUNVAN", DrGetir.Item("CARUNVAN").ToString.Trim)
                                yanbekle = False
                                DrGetir.Close()
                                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            Else
                                DrGetir.Close()
                                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                Dim Frm As New FrmListCarKart(True)
                                Frm.txtAra.Text = cell
                                If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                    yanbekle = True
                                    GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARKARSIKOD", Frm.Result(0).CarKod.ToString)
                                    GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARKARSIUNVAN", Frm.Result(0).Unvan1.ToString)
                                    yanbekle = False
                                End If
                            End If
                        End If
                    Else
                        GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARCARKARSIUNVAN", "")
                    End If
                ' Any non-empty entry blanks the opposite column, so a row carries a value in only
                ' one of the two. For example, entering 0 in CARHARBORC still counts as non-empty
                ' and clears CARHARALACAK.
                Case "CARHARBORC"
                    If cell <> "" Then GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARALACAK", "")
                Case "CARHARALACAK"
                    If cell <> "" Then GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARBORC", "")
            End Select
            ' Checked outside the Select so it runs independently of the branches above. The
            ' lookup is an exact match on MUHKOD, not a substring match.
            If e.Column.FieldName = "CARHARMUHKOD" Then
                ' Reads the value back from the grid rather than from e.Value, so it trims
                ' whatever the cell currently holds.
                Dim muhkod As String = GridViewCariFisKalem.GetRowCellValue(e.RowHandle, "CARHARMUHKOD").ToString.Trim
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim sqlcmd As New SqlClient.SqlCommand
                sqlcmd.Connection = Baglan
                sqlcmd.Parameters.AddWithValue("@MuhKod", muhkod)
                sqlcmd.CommandText = "select TOP 1 MUHKOD,MUHADI1 FROM " & ObredexCommon.Islemler.SirketName & "..MUHHESAP WITH(NOLOCK) WHERE MUHKOD=@MuhKod"
                Dim drmuhga As SqlClient.SqlDataReader = sqlcmd.ExecuteReader
                If drmuhga.Read Then
                    yanbekle = True
                    ' Writes the stored code back into the cell, normalising the user's text to
                    ' the trimmed database value.
                    GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARMUHKOD", drmuhga.Item("MUHKOD").ToString.Trim)
                    yanbekle = False
                    drmuhga.Close()
                Else
                    drmuhga.Close()
                    ' No exact match: open the account list seeded with the typed code. On cancel,
                    ' the unmatched code remains in the cell.
                    Dim frm As New ObredexMuhasebeForms.FrmListMuhasebe(True)
                    frm.txtkod.Text = GridViewCariFisKalem.GetRowCellValue(e.RowHandle, "CARHARMUHKOD").ToString.Trim
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        yanbekle = True
                        GridViewCariFisKalem.SetRowCellValue(e.RowHandle, "CARHARMUHKOD", frm.Result(0).HesKod)
                        yanbekle = False
                    End If
                End If
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
            End If
            ' Totals are recomputed after every cell change, whichever column changed, but only if
            ' no exception occurred earlier.
            CariAltToplam()
        Catch ex As Exception
            ' Errors are shown through Msg.Hata and not rethrown, so a failed lookup does not stop
            ' grid editing.
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter in a header code box triggers the lookup; other keys and blank text do nothing.
    ''' </summary>
    Private Sub Txtcarfiscarkod_KeyDown(sender As Object, e As KeyEventArgs) Handles txtcarfiscarkod.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim txt As String = CType(sender, DevExpress.XtraEditors.ButtonEdit).Text.Trim
                If txt = "" Then Exit Sub
                Dim name As String = CType(sender, DevExpress.XtraEditors.ButtonEdit).Name.ToString
                ' KarsiMi is True for any sender other than txtcarfiscarkod, which sends the
                ' result to the counterparty pair in CariGetir.
                Dim KarsiMi As Boolean = If(name = txtcarfiscarkod.Name, False, True)
                CariGetir(txt, KarsiMi)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the captions for the three Ozkod and three Acik labels from Titles for the CARI
    ''' module. Sonuc is reused for the second call, so the first three labels must be set before it
    ''' is overwritten.
    ''' </summary>
    Sub BaslikGetir()
        Try
            Dim Gonder As New ObredexCommon.Obredex.Data.Eta.Titles(ObredexCommon.Islemler.Command, ObredexCommon.Obredex.Enums.Moduller.CARI)
            Dim Sonuc = Gonder.Islem(ObredexCommon.Obredex.Data.Eta.Titles.Type.Ozkod)
            lblOzkod1.Text = Sonuc.Saha1
            lblOzkod2.Text = Sonuc.Saha2
            lblOzkod3.Text = Sonuc.Saha3
            Sonuc = Gonder.Islem(ObredexCommon.Obredex.Data.Eta.Titles.Type.Acik)
            lblacik1.Text = Sonuc.Saha1
            lblacik2.Text = Sonuc.Saha2
            lblacik3.Text = Sonuc.Saha3
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves a header code by exact CARKOD equality, unlike the substring match in the grid.
    ''' Karsi selects which text box pair receives the result.
    ''' </summary>
    Sub CariGetir(kod As String, Karsi As Boolean)
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim CmdGetir As New SqlClient.SqlCommand
            CmdGetir.Connection = Baglan
            Dim Kisit = CariKartSorguKisit()
            CmdGetir.Parameters.AddWithValue("@Kod", kod)
            CmdGetir.CommandText = "select COUNT(*) FROM " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " & Kisit & " AND CARKOD=@Kod"
            Dim Count As Integer = CmdGetir.ExecuteScalar
            ' When the code is not exactly one record, the picked code is passed back into
            ' CariGetir recursively, so it goes through the same check before being shown. A
            ' cancelled dialog changes nothing.
            If Count = 0 Or Count > 1 Then
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Dim Frm As New FrmListCarKart(True)
                Frm.txtAra.Text = kod
                If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    CariGetir(Frm.Result(0).CarKod, Karsi)
                End If
            Else
                CmdGetir.CommandText = "select top 1 CARKOD,CARUNVAN FROM " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " & Kisit & " AND CARKOD=@Kod"
                Dim DrGetir As SqlClient.SqlDataReader = CmdGetir.ExecuteReader
                If DrGetir.Read Then
                    ' Karsi False fills txtcarfiscarkod and txtcarfiscarunvan; True fills the
                    ' counterparty boxes.
                    If Karsi = False Then
                        txtcarfiscarkod.Text = DrGetir.Item("CARKOD").ToString.Trim
                        txtcarfiscarunvan.Text = DrGetir.Item("CARUNVAN").ToString.Trim
                        DrGetir.Close()
                    Else
                        txtcarfiscarkarsikod.Text = DrGetir.Item("CARKOD").ToString.Trim
                        txtcarfiscarkarsiunvan.Text = DrGetir.Item("CARUNVAN").ToString.Trim
                    End If
                    DrGetir.Close()
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Else
                    DrGetir.Close()
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                End If
                ' The balance control is always refreshed with the main txtcarfiscarkod text, even
                ' when the counterparty pair was filled or no row was read.
                UserCariBakiye1.Getir(txtcarfiscarkod.Text.Trim)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Header-level selection: the chosen MasMerKod goes into the text box, not the grid.
    ''' </summary>
    Private Sub Txtcarfismasmer_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtcarfismasmer.ButtonClick
        Try
            Dim Frm As New ObredexForms.FrmListMasMer
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtcarfismasmer.Text = Frm.Result(0).MasMerKod
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Grid-level version: writes CARHARMASMER on the focused row only.
    ''' </summary>
    Private Sub secmasmer_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secmasmer.ButtonClick
        Try
            Dim Frm As New ObredexForms.FrmListMasMer
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                GridViewCariFisKalem.SetFocusedRowCellValue("CARHARMASMER", Frm.Result(0).MasMerKod)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Custom draws the row indicator column with 1-based numbers, so row handle 0 shows as 1.
    ''' Negative handles, which DevExpress uses for group and special rows, keep their default text.
    ''' </summary>
    Sub indicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs)
        Try
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
            If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
                e.Info.DisplayText = (e.RowHandle + 1).ToString()
                e.Appearance.TextOptions.HAlignment = HorzAlignment.Near
            End If
        Catch ex As Exception
            ' Failures here go through Msg.Mesaj with the exception text instead of Msg.Hata.
            Msg.Mesaj(ex.Message, True)
        End Try
    End Sub

    Private Sub Txtcarfisdovkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtcarfisdovkod.ButtonClick
        Try
            ' Button 0 opens the currency code list. Button 1 hands the editor to Degistir.
            If e.Button.Index = 0 Then
                Dim Frm As New ObredexForms.FrmListDovizKod
                If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    txtcarfisdovkod.Text = Frm.Result(0).DovKod
                End If
            ElseIf e.Button.Index = 1 Then
                Degistir(sender)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets CARHARDOVKOD on the focused grid row from the first selected currency code.
    ''' </summary>
    Private Sub secdovkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secdovkod.ButtonClick
        Try
            Dim Frm As New ObredexForms.FrmListDovizKod
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                GridViewCariFisKalem.SetFocusedRowCellValue("CARHARDOVKOD", Frm.Result(0).DovKod)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same two-button layout as the currency code box: index 0 opens the list, index 1 calls
    ''' Degistir.
    ''' </summary>
    Private Sub Txtcarfisdovtur_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtcarfisdovtur.ButtonClick
        Try
            If e.Button.Index = 0 Then
                Dim Frm As New ObredexForms.FrmListDovizTur
                If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    txtcarfisdovtur.Text = Frm.Result(0).DovTurKod
                End If
            ElseIf e.Button.Index = 1 Then
                Degistir(sender)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets CARHARDOVTUR on the focused grid row from the first selected currency type.
    ''' </summary>
    Private Sub secdovtur_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secdovtur.ButtonClick
        Try
            Dim Frm As New ObredexForms.FrmListDovizTur
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                GridViewCariFisKalem.SetFocusedRowCellValue("CARHARDOVTUR", Frm.Result(0).DovTurKod)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared picker for the code buttons. The editor name decides the target: the two header boxes
    ''' go through CariGetir, which also refreshes the balance. Grid editors write code and title
    ''' straight into the focused row.
    ''' </summary>
    Private Sub Txtcarfiscarkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtcarfiscarkod.ButtonClick, txtcarfiscarkarsikod.ButtonClick
        Try
            Dim Secilen As String = CType(sender, DevExpress.XtraEditors.ButtonEdit).Text.Trim
            Dim name As String = CType(sender, DevExpress.XtraEditors.ButtonEdit).Name
            Dim Frm As New FrmListCarKart(True)
            Frm.txtAra.Text = Secilen
            If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim Kod As String = Frm.Result(0).CarKod
                Dim Ad As String = Frm.Result(0).Unvan1
                If name = txtcarfiscarkod.Name Then
                    CariGetir(Kod.ToString, False)
                ElseIf name = txtcarfiscarkarsikod.Name Then
                    CariGetir(Kod.ToString, True)
                ElseIf DirectCast(TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Name = carisec.Name Then
                    GridViewCariFisKalem.SetFocusedRowCellValue("CARHARCARKOD", Kod.ToString)
                    GridViewCariFisKalem.SetFocusedRowCellValue("CARHARCARUNVAN", Ad.ToString)
                Else
                    GridViewCariFisKalem.SetFocusedRowCellValue("CARHARCARKARSIKOD", Kod.ToString)
                    GridViewCariFisKalem.SetFocusedRowCellValue("CARHARCARKARSIUNVAN", Ad.ToString)
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Selecting from the list bypasses the exact-match lookup in yantopla's CARHARMUHKOD branch
    ''' and writes HesKod directly.
    ''' </summary>
    Private Sub Secmuhkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secmuhkod.ButtonClick
        Try
            Dim Frm As New ObredexMuhasebeForms.FrmListMuhasebe(True)
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                GridViewCariFisKalem.SetFocusedRowCellValue("CARHARMUHKOD", Frm.Result(0).HesKod)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The chosen OzKod is trimmed before it is stored in CARHAROZKOD.
    ''' </summary>
    Private Sub secozkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secozkod.ButtonClick
        Try
            Dim Frm As New ObredexForms.FrmListOzkod(9, ObredexCommon.Obredex.Enums.Moduller.CARI)
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                GridViewCariFisKalem.SetFocusedRowCellValue("CARHAROZKOD", Frm.Result(0).OzKod.Trim)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Entering an empty code column on a row pre-fills it from the header, so rows default to the
    ''' header account. Because of ?., a Nothing cell gives Nothing, which VB treats as equal to "",
    ''' so null cells are filled too.
    ''' </summary>
    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridViewCariFisKalem.FocusedColumnChanged
        Try
            Dim fld As String = e.FocusedColumn.FieldName.ToString
            If txtcarfiscarkod.Text.Trim <> "" Then
                If fld = "CARHARCARKOD" Then
                    If GridViewCariFisKalem.GetFocusedRowCellValue("CARHARCARKOD")?.ToString.Trim = "" Then
                        yanbekle = True
                        GridViewCariFisKalem.SetFocusedRowCellValue("CARHARCARKOD", txtcarfiscarkod.Text.Trim)
                        GridViewCariFisKalem.SetFocusedRowCellValue("CARHARCARUNVAN", txtcarfiscarunvan.Text.Trim)
                        yanbekle = False
                    End If
                End If
            End If
            ' The counterparty default applies only when TipGenel is loaded and its CARGENFTKARSI
            ' setting equals 1; otherwise that column is never pre-filled.
            If Not TipGenel Is Nothing Then
                If TipGenel.CARGENFTKARSI = 1 Then
                    If txtcarfiscarkarsikod.Text.Trim <> "" Then
                        If fld = "CARHARCARKARSIKOD" Then
                            If GridViewCariFisKalem.GetFocusedRowCellValue("CARHARCARKARSIKOD")?.ToString.Trim = "" Then
                                yanbekle = True
                                GridViewCariFisKalem.SetFocusedRowCellValue("CARHARCARKARSIKOD", txtcarfiscarkarsikod.Text.Trim)
                                GridViewCariFisKalem.SetFocusedRowCellValue("CARHARCARKARSIUNVAN", txtcarfiscarkarsiunvan.Text.Trim)
                                yanbekle = False
                            End If
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

End Class
