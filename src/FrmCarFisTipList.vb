' Lists the active rows of the company's CARFISTIP table in a grid and lets the user pick one,
' which is appended to Result before the dialog closes with OK. The constructor restores the saved
' grid layout and then loads the list through Liste. Every change to the search box calls Liste
' again. The key handlers move focus between the search box and the grid, wrap the selection, and
' send Enter down the same path as a double-click. All queries share the one connection Baglan,
' which each Liste call opens and closes.
Imports ObredexCommon.Islemler
Public Class FrmCarFisTipList

    ''' <summary>
    ''' Built from Command.Connection's connection string; Liste closes it before opening and again
    ''' in Finally, so it is never left open between calls.
    ''' </summary>
    Dim Baglan As SqlClient.SqlConnection = New SqlClient.SqlConnection(Command.Connection.ConnectionString)


    Public Result As New List(Of IResult)

    Public Sub New()

        ' Bu çağrı, tasarımcı tarafından gereklidir.
        InitializeComponent()

        ' InitializeComponent() çağrısından sonra ilk eylem olarak ekleyin.

        Try
            ' Layout errors are swallowed, so the form still opens and lists rows.
            Dim Layout As New ObredexCommon.Obredex.Editors.SaveRestore(LayoutPath, KulKod)
            Layout.EventObject(GridView1, Me.Name)
            Dim TFView As New ObredexCommon.Obredex.Views.Grid(GridView1)
            TFView.ListeAyar(50, False)
        Catch ex As Exception

        End Try

        Liste()
    End Sub
    Public Sub Liste()

        Try

            If Baglan.State = ConnectionState.Open
                Baglan.Close()

            End If

            Baglan.Open()
            Dim DtCom = New SqlClient.SqlCommand
            DtCom.Connection = Baglan
            ' The search text is matched anywhere in the number, code and description joined by
            ' spaces. Empty text matches every row with CARFTONAY=1. The database name comes from
            ' SirketName.
            DtCom.CommandText = "select * from " & SirketName & "..CARFISTIP where CARFTONAY=1" & vbCrLf &
                    "and CAST(CARFTNO AS VARCHAR) + ' ' + CARFTKOD + ' ' + CARFTACIKLAMA LIKE '%' + @ara   +'%'"
            ' An asterisk becomes a SQL wildcard, so "a*b" becomes the pattern "%a%b%" and matches
            ' "12 ABC alpha beta".
            DtCom.Parameters.AddWithValue("@ara", txtara.Text.Trim.Replace("*", "%"))



            Dim DT As New SqlClient.SqlDataAdapter(DtCom)
            Dim dtDataSource As New DataTable()

            DT.Fill(dtDataSource)
            GridControl1.DataSource = dtDataSource
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Baglan.State = ConnectionState.Open
                Baglan.Close()

            End If
        End Try
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick

        Try

            ' A negative handle means no data row is focused, so nothing is returned.
            If GridView1.FocusedRowHandle < 0 Then Exit Sub

            ' If the conversion fails, the exception is swallowed and no result is added.
            Dim FisTipNo As Integer = CInt(GridView1.GetFocusedRowCellValue("CARFTNO").ToString.Trim)
            Dim FisTipKod As String = GridView1.GetFocusedRowCellValue("CARFTKOD").ToString.Trim
            Dim FisTipAciklama As String = GridView1.GetFocusedRowCellValue("CARFTACIKLAMA").ToString.Trim

            Result.Add(New IResult With {.FisTipNo = FisTipNo, .FisTipKod = FisTipKod, .FisTipAciklama = FisTipAciklama})
            ' Setting DialogResult on a modal form closes it; the caller then reads Result.
            DialogResult = DialogResult.OK

        Catch ex As Exception

        End Try


    End Sub


    Private Sub FrmCarFisTipList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            Me.Dispose()
        Catch ex As Exception

        End Try

    End Sub


    Private Sub txtara_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtara.ButtonClick
        Try
            txtara.Text = ""

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridControl1_EditorKeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown
        Try
            ' Up on the first row wraps to the last row, and Down or PageDown on the last row
            ' wraps to the first.
            If e.KeyCode = Keys.Up Then
                If GridView1.FocusedRowHandle = 0 Then
                    GridView1.FocusedRowHandle = GridView1.DataRowCount - 1
                End If

            ElseIf e.KeyCode = Keys.PageUp Then

                If GridView1.FocusedRowHandle = 0 Then
                    txtara.Focus()
                End If
            ElseIf (e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageDown) And
                GridView1.FocusedRowHandle = GridView1.DataRowCount - 1 Then
                GridView1.FocusedRowHandle = 0
            ElseIf e.KeyCode = Keys.Enter Then
                GridControl1_DoubleClick(sender, e)
            ElseIf e.KeyCode = Keys.Escape Then
                Close()
            ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageDown Or
            e.KeyCode = Keys.Up Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.Enter Then

            Else
                ' Any other key moves focus to the search box, so typing goes straight into the
                ' filter.
                txtara.Focus()
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub txtAra_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtara.TextChanged
        Try
            If txtara.Text.Trim = "" Then
                ' The button shows Delete when the box is empty and Clear otherwise. Its click
                ' empties the text, which triggers a reload.
                txtara.Properties.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete
            Else
                txtara.Properties.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Clear
            End If
            Liste()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtAra_KeyDown(sender As Object, e As KeyEventArgs) Handles txtara.KeyDown
        Try

            If e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.Down Then
                GridView1.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Holds the number, code and description of the chosen row.
    ''' </summary>
    Public Class IResult

        Public FisTipNo As Integer
        Public FisTipKod As String
        Public FisTipAciklama As String
    End Class

End Class
