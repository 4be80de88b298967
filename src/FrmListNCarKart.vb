' Shows a searchable list of account records from TBLCASABIT in a grid and, when opened as a
' dialog, hands the chosen row back to the caller through the Result list. Typing in txtAra
' re-runs List on every change, which rebuilds the query from the search text and refills
' GridControl1. Keyboard handlers move focus between the search box and the grid, and wrap the
' focused row at the top and bottom. Enter or a double-click selects the row, and Escape closes
' the form.
Imports ObredexComponents
Imports ObredexForms
Imports ObredexResources
Imports ObredexCommon
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Data
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTab.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns

Public Class FrmListNCarKart

#Region "BÜTÜN FORM DEĞİŞKENLERİ"
    ''' <summary>
    ''' Holds one selected row. GridControl1_DoubleClick copies the query columns into the matching
    ''' properties, and the caller reads them after the dialog returns.
    ''' </summary>
    Public Class IResult
        Public Property CARI_KOD As String
        Public Property CARI_ISIM As String
        Public Property CARI_TEL As String
        Public Property CARI_IL As String
        Public Property ULKE_KODU As String
        Public Property CARI_TIP As String
        Public Property GRUP_KODU As String
        Public Property RAPOR_KODU1 As String
        Public Property RAPOR_KODU2 As String
        Public Property RAPOR_KODU3 As String
        Public Property RAPOR_KODU4 As String
        Public Property RAPOR_KODU5 As String
        Public Property CARI_ADRES As String
        Public Property CARI_ILCE As String
        Public Property VERGI_DAIRESI As String
        Public Property VERGI_NUMARASI As String
        Public Property CarBorc As Decimal
        Public Property CarAlacak As Decimal
        Public Property CarBakiye As Decimal
        Public Property CarYazAdr As Integer
        Public Property CarSevkAdr As Integer
        Public Property CarFatAdr As Integer
    End Class

    ''' <summary>
    ''' Grows by one entry on each selection in dialog mode and is never cleared here, so the caller
    ''' should read the last entry.
    ''' </summary>
    Public Result As New List(Of IResult)
    ''' <summary>
    ''' Chooses between dialog mode, where a selection fills Result and returns OK, and plain
    ''' browsing, where a selection does nothing.
    ''' </summary>
    Private FormDialog As Boolean = Nothing
    Private Msg As New Editors.Messages(Islemler.ApplicationName)

#End Region

#Region "BÜTÜN FORM PROSEDÜRLERİ"
    Public Sub New(ByVal _FormDialog As Boolean)
        InitializeComponent()
        FormDialog = _FormDialog
    End Sub

    ''' <summary>
    ''' Restores the user's saved grid layout under the form name and adds the row indicator before
    ''' the first load. If that setup fails, the error is shown and the list is still filled.
    ''' </summary>
    Private Sub Frm_CariList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Dim prop As New Editors.SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
            prop.EventObject(GridView1, Name)
            Dim view As New Views.Grid(GridView1)
            view.Indicator()
            List()
        Catch ex As Exception
            Msg.Hata(ex)
            List()
        End Try
    End Sub

    ''' <summary>
    ''' Any custom button on the group opens the export dialog for the grid as it is currently
    ''' shown. Errors are ignored.
    ''' </summary>
    Private Sub GroupControl2_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl2.CustomButtonClick
        Try
            Dim Frm As New FrmExport(GridView1, Text)
            Frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Every column except VERGI_NUMARASI goes through dbo.TRK and ISNULL, so the copies into
    ''' IResult get strings. The search text is trimmed, a * becomes the SQL % wildcard, and single
    ''' quotes are doubled so the literal stays closed. For example, "ab*12" becomes LIKE '%ab%12%',
    ''' which matches a code-and-name string containing "ab" with "12" later on. An empty box gives
    ''' '%%' and lists every row.
    ''' </summary>
    Public Sub List()
        Try
            Islemler.Command.CommandText = "select dbo.TRK(CARI_KOD) As CARI_KOD,
dbo.TRK(ISNULL(CARI_ISIM,'')) As CARI_ISIM,
dbo.TRK(ISNULL(CARI_TEL,'')) As CARI_TEL,
dbo.TRK(ISNULL(CARI_IL,'')) As CARI_IL,
dbo.TRK(ISNULL(ULKE_KODU,'')) As ULKE_KODU,
dbo.TRK(ISNULL(CARI_TIP,'')) As CARI_TIP,
dbo.TRK(ISNULL(GRUP_KODU,'')) As GRUP_KODU,
dbo.TRK(ISNULL(RAPOR_KODU1,'')) As RAPOR_KODU1,
dbo.TRK(ISNULL(RAPOR_KODU2,'')) As RAPOR_KODU2,
dbo.TRK(ISNULL(RAPOR_KODU3,'')) As RAPOR_KODU3,
dbo.TRK(ISNULL(RAPOR_KODU4,'')) As RAPOR_KODU4,
dbo.TRK(ISNULL(RAPOR_KODU5,'')) As RAPOR_KODU5,
dbo.TRK(ISNULL(CARI_ADRES,'')) as CARI_ADRES,
dbo.TRK(ISNULL(CARI_ILCE,'')) As CARI_ILCE,
dbo.TRK(ISNULL(VERGI_DAIRESI,'')) As VERGI_DAIRESI,
ISNULL(VERGI_NUMARASI,'') VERGI_NUMARASI from TBLCASABIT with(nolock) WHERE CARI_KOD + ' ' + CARI_ISIM + ' '  LIKE '%' + '" & txtAra.Text.Trim.Replace("*", "%").Replace("'", "''") & "'+'%'"
            DataFill.View(Islemler.Command, GridControl1)

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl1_EditorKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridControl1.EditorKeyDown
        Try

            ' Up on the first row jumps to the last row, so arrow navigation wraps.
            If e.KeyCode = Keys.Up Then

                If GridView1.FocusedRowHandle = 0 Then
                    GridView1.FocusedRowHandle = GridView1.DataRowCount - 1
                End If

            ElseIf e.KeyCode = Keys.PageUp Then

                ' PageUp on the first row sends focus back to the search box.
                If GridView1.FocusedRowHandle = 0 Then
                    txtAra.Focus()
                End If

            ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageDown Then

                ' Down or PageDown on the last row wraps to the first row.
                If GridView1.FocusedRowHandle = GridView1.DataRowCount - 1 Then
                    GridView1.FocusedRowHandle = 0
                End If

            ElseIf e.KeyCode = Keys.Enter Then

                GridControl1_DoubleClick(sender, e)

            ElseIf e.KeyCode = Keys.Escape Then

                Close()

            ElseIf e.KeyCode <> Keys.Down And e.KeyCode <> Keys.PageDown And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.PageUp And e.KeyCode <> Keys.Enter Then

                txtAra.Focus()

            End If

        Catch ex As Exception
        End Try
    End Sub


    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            ' A negative handle means no data row is focused, for example an empty grid, so there
            ' is nothing to return.
            If GridView1.FocusedRowHandle < 0 Then Exit Sub

            Dim dr As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)

            ' Only the code is trimmed. The other fields are copied as the query returned them.
            Dim CARI_KOD = dr.Item("CARI_KOD").ToString.Trim

            If FormDialog = True Then

                Result.Add(New IResult With {
                                            .CARI_KOD = CARI_KOD,
                                            .CARI_ISIM = dr.Item("CARI_ISIM"),
                                            .CARI_TEL = dr.Item("CARI_TEL"),
                                            .CARI_IL = dr.Item("CARI_IL"),
                                            .ULKE_KODU = dr.Item("ULKE_KODU"),
                                            .CARI_TIP = dr.Item("CARI_TIP"),
                                            .GRUP_KODU = dr.Item("GRUP_KODU"),
                                            .RAPOR_KODU1 = dr.Item("RAPOR_KODU1"),
                                            .RAPOR_KODU2 = dr.Item("RAPOR_KODU2"),
                                            .RAPOR_KODU3 = dr.Item("RAPOR_KODU3"),
                                            .RAPOR_KODU4 = dr.Item("RAPOR_KODU4"),
                                            .RAPOR_KODU5 = dr.Item("RAPOR_KODU5"),
                                            .CARI_ADRES = dr.Item("CARI_ADRES"),
                                            .CARI_ILCE = dr.Item("CARI_ILCE"),
                                            .VERGI_DAIRESI = dr.Item("VERGI_DAIRESI"),
                                            .VERGI_NUMARASI = dr.Item("VERGI_NUMARASI")
                                            })

                ' Setting DialogResult on a modally shown form closes it and returns OK to the
                ' caller.
                Me.DialogResult = DialogResult.OK
            Else

            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtAra_TextChanged(sender As Object, e As EventArgs) Handles txtAra.TextChanged
        Try
            ' Shows the search glyph while the box is blank and a clear button once text is
            ' present. The list is then reloaded for every change.
            If txtAra.Text.Trim = "" Then
                txtAra.Properties.Buttons(0).Kind = ButtonPredefines.Glyph
            Else
                txtAra.Properties.Buttons(0).Kind = ButtonPredefines.Clear
            End If
            List()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtAra_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAra.ButtonClick
        ' As in the account list, the button clears the search text; TextChanged lists again.
        If e.Button.Index = 0 Then txtAra.Text = ""
    End Sub

    ''' <summary>
    ''' Down or PageDown in the search box moves focus into the grid.
    ''' </summary>
    Private Sub txtAra_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAra.KeyDown
        Try

            If e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.Down Then
                GridView1.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handles Enter and Escape while the grid itself has focus. EditorKeyDown covers the same keys
    ''' while a cell editor is active.
    ''' </summary>
    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then

                GridControl1_DoubleClick(sender, e)
            End If
            If e.KeyCode = Keys.Escape Then
                Close()
            End If
        Catch ex As Exception
        End Try
    End Sub


#End Region

End Class
