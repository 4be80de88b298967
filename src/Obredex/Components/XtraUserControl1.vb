Imports ObredexForms

Namespace ObredexComponents

    ''' <summary>
    ''' A small bar over a grid: Sütunlar opens the view's column chooser, Dışa Aktar exports its rows.
    ''' Parameters names the view it works on.
    ''' </summary>
    Public Class XtraUserControl1
        Inherits DevExpress.XtraEditors.XtraUserControl

        ''' <summary>
        ''' View stays Nothing until Parameters is called, and both click handlers check for
        ''' Nothing, so before that the buttons do nothing.
        ''' </summary>
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView
        Dim WithEvents btnSutunlar As New DevExpress.XtraEditors.SimpleButton
        Dim WithEvents btnDisaAktar As New DevExpress.XtraEditors.SimpleButton

        Public Sub New()
            btnSutunlar.Text = "Sütunlar"
            btnDisaAktar.Text = "Dışa Aktar"
            btnSutunlar.Dock = DockStyle.Left
            btnDisaAktar.Dock = DockStyle.Left
            ' Controls docked to the same edge are laid out from the last-added one, so
            ' btnSutunlar, added after btnDisaAktar, takes the leftmost slot and Dışa Aktar sits
            ' to its right.
            Controls.Add(btnDisaAktar)
            Controls.Add(btnSutunlar)
        End Sub

        Public Sub Parameters(_View As DevExpress.XtraGrid.Views.Grid.GridView)
            View = _View
        End Sub

        Private Sub btnSutunlar_Click(sender As Object, e As EventArgs) Handles btnSutunlar.Click
            If View IsNot Nothing Then View.ShowCustomization()
        End Sub

        Private Sub btnDisaAktar_Click(sender As Object, e As EventArgs) Handles btnDisaAktar.Click
            If View IsNot Nothing Then
                ' The host form's caption becomes the export title; FindForm returns Nothing while
                ' the control is not on a form, and then the title is empty.
                Dim frm As New FrmExport(View, If(FindForm() Is Nothing, "", FindForm().Text))
                frm.ShowDialog()
            End If
        End Sub

    End Class

End Namespace
