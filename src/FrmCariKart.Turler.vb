' Defines two enums, one of them giving each service state a display text through a Description
' attribute, and wires three handlers for the activity and technical-note grids. The activity grid
' hides placeholder dates and draws a type icon beside activity states. A double-click on the
' technical-note grid opens that note in its own window, using the code typed in txtsatkod and the
' form's modul value. The grid drawing handlers swallow their errors, while the double-click
' handler reports errors to the user.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010.Customization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports ObredexForms.FrmGrupSecimi
Imports ObredexForms.FrmGrupSecimi2
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraPivotGrid.Data
Imports ObredexResources
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Extensions
Imports ObredexForms.FrmBasit
Imports ObredexMuhasebeForms
Imports ObredexOrderForms
Imports ObredexStokForms

Partial Public Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    Public Enum PotType
        Musteri
        Tedarikci
        Tumu
    End Enum
    ''' <summary>
    ''' Each Description attribute carries the Turkish display text for its state and can be read
    ''' through System.ComponentModel.
    ''' </summary>
    Public Enum ServiceStates
        <Description("Servis Bekliyor")>
        ServisBekliyor
        <Description("Servis Planlandı")>
        ServisPlanlandı
        <Description("Servis Başladı")>
        ServisBasladi
        <Description("Servis Devam Ediyor")>
        DevamEdiyor
        <Description("Servis Tamamlandı")>
        Tamamlandi
        <Description("Servis İptal Edildi")>
        ServisIptalEdildi
    End Enum

    Private Sub GridViewAktivite_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridViewAktivite.CustomColumnDisplayText
        Try

            If e.Column.FieldName = "TEKAKTHATTAR" Then
                ' A null or DBNull value shows as blank, and so does any date in year 1900; for
                ' example, 1900-01-01 shows empty while 2023-05-04 shows its value. If a value
                ' cannot be converted by CDate, the exception is swallowed and the cell keeps its
                ' default text.
                e.DisplayText = If(Not (IsDBNull(e.Value) Or e.Value Is Nothing), If(CDate(e.Value).Year = 1900, "", e.Value), "")

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridViewAktivite_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridViewAktivite.CustomDrawCell
        Try
            ' The default drawing runs first, so the icon is painted over the finished cell at its
            ' top-left corner.
            TryCast(e, DevExpress.XtraGrid.Views.Base.CustomDrawEventArgs).DefaultDraw()
            ' Negative row handles belong to rows that are not data rows, so those rows get no
            ' icon.
            If e.RowHandle >= 0 Then
                If e.Column.FieldName = "TEKAKTDURUMU" Then
                    ' Prefixes are checked in order and the first match wins. A value with no
                    ' listed prefix gets no icon, and a null value throws here and is silently
                    ' caught.
                    If e.CellValue.ToString().StartsWith("Telefon") Then
                        TryCast(e, DevExpress.XtraGrid.Views.Base.CustomDrawEventArgs).Cache.DrawImage(My.Resources.Resources.Telefon16, TryCast(e, DevExpress.XtraGrid.Views.Base.CustomDrawEventArgs).Bounds.Location)
                    ElseIf (e.CellValue.ToString().StartsWith("Ziyaret")) Then
                        TryCast(e, DevExpress.XtraGrid.Views.Base.CustomDrawEventArgs).Cache.DrawImage(My.Resources.Resources.Ziyaret16, TryCast(e, DevExpress.XtraGrid.Views.Base.CustomDrawEventArgs).Bounds.Location)
                    ElseIf (e.CellValue.ToString().StartsWith("Not")) Then
                        TryCast(e, DevExpress.XtraGrid.Views.Base.CustomDrawEventArgs).Cache.DrawImage(My.Resources.Resources.Not16, TryCast(e, DevExpress.XtraGrid.Views.Base.CustomDrawEventArgs).Bounds.Location)
                    ElseIf (e.CellValue.ToString().StartsWith("E-Posta")) Then
                        TryCast(e, DevExpress.XtraGrid.Views.Base.CustomDrawEventArgs).Cache.DrawImage(My.Resources.Resources.Mail16, TryCast(e, DevExpress.XtraGrid.Views.Base.CustomDrawEventArgs).Bounds.Location)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridControl7_DoubleClick(sender As Object, e As EventArgs) Handles GridControl7.DoubleClick
        Try
            If GridViewTeknikNot.FocusedRowHandle >= 0 Then
                ' A negative focused handle means no data row is focused, so the note window does
                ' not open.
                Dim id As Integer = GridViewTeknikNot.GetRowCellValue(GridViewTeknikNot.FocusedRowHandle, "CARDETSIRANO")
                ' The window is opened modelessly with the trimmed, upper-cased code from
                ' txtsatkod.
                Dim frm As Form = New FrmMusteriTeknikNot(txtsatkod.Text.Trim.ToUpper, id, modul)
                frm.Show()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub tabAktivite_Paint(sender As Object, e As PaintEventArgs) Handles tabAktivite.Paint

    End Sub
End Class
