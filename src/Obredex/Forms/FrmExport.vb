Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors

Namespace ObredexForms

    ''' <summary>
    ''' Export of a grid: the user picks the format here; Exports asks for the file and writes the
    ''' view's visible columns and rows to it.
    ''' </summary>
    Public Class FrmExport
        Inherits DevExpress.XtraEditors.XtraForm

        ''' <summary>
        ''' View and Baslik are fixed when the form is built and passed unchanged to whichever
        ''' export the user picks.
        ''' </summary>
        ReadOnly View As DevExpress.XtraGrid.Views.Grid.GridView
        ReadOnly Baslik As String
        Dim Msg As New Messages(Islemler.ApplicationName)
        Dim WithEvents btnXlsx As New DevExpress.XtraEditors.SimpleButton With {.Text = "Excel (.xlsx)"}
        Dim WithEvents btnXls As New DevExpress.XtraEditors.SimpleButton With {.Text = "Excel 97-2003 (.xls)"}
        Dim WithEvents btnDocx As New DevExpress.XtraEditors.SimpleButton With {.Text = "Word (.docx)"}
        Dim WithEvents btnPdf As New DevExpress.XtraEditors.SimpleButton With {.Text = "PDF (.pdf)"}

        Public Sub New(_View As DevExpress.XtraGrid.Views.Grid.GridView, _Baslik As String)
            View = _View
            Baslik = _Baslik
            Text = "Dışa Aktar - " & _Baslik
            Size = New Size(320, 200)
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            ' Buttons docked Top are laid out from the last-added one, so they appear from the top
            ' as xlsx, xls, docx, pdf, the reverse of this list.
            For Each b In {btnPdf, btnDocx, btnXls, btnXlsx}
                b.Dock = DockStyle.Top
                b.Height = 36
                Controls.Add(b)
            Next
        End Sub

        ''' <summary>
        ''' One handler serves all four buttons; the sender reference tells which format was chosen.
        ''' </summary>
        Private Sub Aktar(sender As Object, e As EventArgs) Handles btnXlsx.Click, btnXls.Click, btnDocx.Click, btnPdf.Click
            Try
                Dim x As New Exports
                If sender Is btnXlsx Then
                    x.Excel(View, Baslik, Exports.ExcelFormat.Xlsx)
                ElseIf sender Is btnXls Then
                    x.Excel(View, Baslik, Exports.ExcelFormat.Xls)
                ElseIf sender Is btnDocx Then
                    x.Word(View, Baslik, Exports.WordFormat.Docx)
                Else
                    x.Pdf(View, Baslik)
                End If
                ' Close runs only when the export returns without an exception; after a failure
                ' the form stays open so another format can be tried.
                Close()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

    End Class

End Namespace
