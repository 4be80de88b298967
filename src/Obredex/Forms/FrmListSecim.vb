Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors

Namespace ObredexForms

    ''' <summary>
    ''' The shared picker: a search box over a grid of one table. The list is read again as the
    ''' user types (the query takes the text as @ara, '*' standing for any text); double-click,
    ''' Enter or Seç puts the focused row into Result and closes with OK.
    ''' </summary>
    Public MustInherit Class FrmListSecim(Of TResult)
        Inherits DevExpress.XtraEditors.XtraForm

        Public Result As New List(Of TResult)

        Protected WithEvents txtara As New DevExpress.XtraEditors.TextEdit
        Protected WithEvents GridControl1 As New DevExpress.XtraGrid.GridControl
        Protected WithEvents GridView1 As New DevExpress.XtraGrid.Views.Grid.GridView
        Protected WithEvents btnSec As New DevExpress.XtraEditors.SimpleButton

        ''' <summary>Values for the query's parameters other than @ara, set by the subclass.</summary>
        Protected ReadOnly Parametreler As New Dictionary(Of String, Object)
        Protected Msg As New Messages(Islemler.ApplicationName)
        Private ReadOnly Sorgu As String
        Private SonAra As String

        Protected Sub New(baslik As String, sorgu As String)
            Me.Sorgu = sorgu
            Text = baslik
            Name = Me.GetType.Name
            Size = New Size(700, 500)
            StartPosition = FormStartPosition.CenterScreen
            MinimizeBox = False

            GridView1.OptionsBehavior.Editable = False
            GridView1.OptionsBehavior.AutoPopulateColumns = False
            GridControl1.MainView = GridView1
            GridView1.GridControl = GridControl1
            GridControl1.Dock = DockStyle.Fill
            btnSec.Text = "Seç"
            btnSec.Dock = DockStyle.Bottom
            txtara.Dock = DockStyle.Top
            Controls.Add(GridControl1)
            Controls.Add(btnSec)
            Controls.Add(txtara)
        End Sub

        ''' <summary>Adds a visible grid column for a field of the query.</summary>
        Protected Sub Kolon(alan As String, baslik As String)
            GridView1.Columns.AddVisible(alan, baslik).Width = 150
        End Sub

        ''' <summary>Builds the returned item from the picked row.</summary>
        Protected MustOverride Function Sonuc(satir As DataRow) As TResult

        Public Sub Liste()
            Try
                Using Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
                    Baglan.Open()
                    Dim Cmd As New SqlCommand(Sorgu, Baglan)
                    SonAra = txtara.Text
                    Cmd.Parameters.AddWithValue("@ara", txtara.Text.Trim.Replace("*", "%"))
                    For Each p In Parametreler
                        Cmd.Parameters.AddWithValue(p.Key, p.Value)
                    Next
                    Dim dt As New DataTable
                    Dim da As New SqlDataAdapter(Cmd)
                    da.Fill(dt)
                    GridControl1.DataSource = dt
                End Using
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Private Sub Sec()
            If GridView1.FocusedRowHandle < 0 Then Exit Sub
            Result.Add(Sonuc(GridView1.GetDataRow(GridView1.FocusedRowHandle)))
            DialogResult = DialogResult.OK
        End Sub

        Private Sub FrmListSecim_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            Liste()
        End Sub

        Private Sub FrmListSecim_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
            txtara.Focus()
        End Sub

        Private Sub txtara_TextChanged(sender As Object, e As EventArgs) Handles txtara.TextChanged
            If txtara.Text <> SonAra Then Liste()
        End Sub

        Private Sub Secildi(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick, btnSec.Click
            Sec()
        End Sub

        Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                Sec()
            End If
        End Sub

        ''' <summary>Enter picks and Escape closes outside the grid too; Down leaves the search box for the grid.</summary>
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If keyData = Keys.Enter Then
                Sec()
                Return True
            ElseIf keyData = Keys.Escape Then
                Close()
                Return True
            ElseIf keyData = Keys.Down AndAlso txtara.ContainsFocus Then
                GridControl1.Focus()
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

    End Class

End Namespace
