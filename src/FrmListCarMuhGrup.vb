' Shows a searchable lookup list of the CARMUHGRUP records of the current company database. On
' load the grid is filled and its saved layout is restored, and every change to the search box
' runs the query again. Double-clicking a row, or pressing Enter on it, adds that row's code and
' name to Result and closes the form with OK. Callers read Result once ShowDialog returns OK.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports DevExpress.Data.Helpers
Imports DevExpress.Utils.Win.Hook
Imports ObredexCommon.Islemler
Imports System.Runtime.CompilerServices
Imports ObredexCommon.Obredex.Butonlar

Public Class FrmListCarMuhGrup
    ''' <summary>
    ''' One connection is shared by every query; Liste opens it and closes it on each call.
    ''' </summary>
    Dim Baglan As New SqlConnection(Command.Connection.ConnectionString)
    Public Result As New List(Of IResult)()


    Private Sub FrmListMuhGrup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Liste()
            Dim Ykl As New ObredexCommon.Obredex.Editors.SaveRestore(LayoutPath, KulKod)
            Ykl.EventObject(GridView1, Name)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Liste()
        Try
            ' Closing first means an open connection left from an earlier call does not make Open
            ' throw.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim Cmd As New SqlCommand
            Cmd.Connection = Baglan
            ' The code and name are joined with a space, so one search term can match across both
            ' columns.
            Cmd.CommandText = "SELECT * FROM " & SirketName & "..CARMUHGRUP
where CMGISLEMNO=0 and CMGGRUPKOD + ' ' + CMGGRUPADI like  '%' + @Ara + '%' order by CMGGRUPKOD"
            ' A typed '*' becomes the SQL wildcard, so "A*B" gives the pattern '%A%B%'. Empty text
            ' gives '%%', which lists every row where CMGISLEMNO is 0.
            Cmd.Parameters.AddWithValue("@Ara", txtAra.Text.Trim.Replace("*", "%"))

            Dim da As New SqlDataAdapter(Cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            GridControl1.DataSource = dt
        Catch ex As Exception
            Msg.Hata(ex)
        Finally
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        End Try
    End Sub
    Private Sub txtAra_TextChanged(sender As Object, e As EventArgs) Handles txtAra.TextChanged
        Try
            Liste()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            ' A negative handle means no data row has focus, so nothing is returned.
            If GridView1.FocusedRowHandle < 0 Then Exit Sub
            Result.Add(New IResult With {.Adi = GridView1.GetFocusedRowCellValue("CMGGRUPADI").ToString.Trim, .Kod = GridView1.GetFocusedRowCellValue("CMGGRUPKOD").ToString.Trim})
            ' Setting DialogResult on a modal form closes it.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Public Class IResult
        Public Property Kod As String
        Public Property Adi As String
    End Class

    Private Sub GroupControl2_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl2.CustomButtonClick
        Try
            Dim Frm As New ObredexForms.FrmExport(GridView1, Text)
            Frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then Me.Close()
            ' Enter uses the double-click path, so both ways return the same result.
            If e.KeyCode = Keys.Enter Then Call GridControl1_DoubleClick(sender, e)
        Catch ex As Exception
        End Try
    End Sub

End Class
