Imports ObredexCommon

''' <summary>
''' Prospect-card picker (SATKART), the counterpart of FrmListCarKart for the prospect module.
''' The card opens it with its PotType and reads the pick from Result(0).SatKod.
''' </summary>
Public Class FrmListPotKart
    Inherits DevExpress.XtraEditors.XtraForm

    Public Result As New List(Of IResult)
    Public Class IResult
        Property SatKod As String
        Property Unvan1 As String
    End Class

    Private Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Private FormDialog As Boolean
    Private WithEvents txtAra As New DevExpress.XtraEditors.TextEdit With {.Dock = DockStyle.Top}
    Private WithEvents GridControl1 As New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Fill}
    Private WithEvents GridViewPotListesi As New DevExpress.XtraGrid.Views.Grid.GridView

    Public Sub New(_PotType As FrmCariKart.PotType, _FormDialog As Boolean)
        FormDialog = _FormDialog
        Text = If(_PotType = FrmCariKart.PotType.Tedarikci, "Potansiyel Tedarikçi Listesi", "Potansiyel Müşteri Listesi")
        ClientSize = New Size(700, 450)
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
        GridControl1.MainView = GridViewPotListesi
        GridViewPotListesi.GridControl = GridControl1
        GridViewPotListesi.OptionsBehavior.Editable = False
        Dim Alanlar = {"SATKOD", "SATUNVAN", "SATYETKILI", "SATVERDAIRE", "SATVERHESNO"}
        Dim Basliklar = {"Kod", "Ünvan", "Yetkili", "Vergi Dairesi", "Vergi No"}
        GridViewPotListesi.Columns.AddRange(Enumerable.Range(0, Alanlar.Length).Select(Function(i) New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = Alanlar(i), .Caption = Basliklar(i), .Visible = True, .VisibleIndex = i}).ToArray)
        Controls.Add(GridControl1)
        Controls.Add(txtAra)
        List()
    End Sub

    ''' <summary>
    ''' "*" in the search text is the wildcard; the text is matched anywhere in "CODE TITLE CONTACT".
    ''' </summary>
    Public Sub List()
        Try
            Dim Komut As New SqlClient.SqlCommand("SELECT * FROM " & Islemler.SirketName & "..SATKART WITH(NOLOCK) WHERE UPPER(SATKOD) + ' ' + UPPER(SATUNVAN) + ' ' + UPPER(SATYETKILI) LIKE '%' + @ara + '%' ORDER BY SATKOD", Islemler.Command.Connection)
            Komut.Parameters.AddWithValue("@ara", txtAra.Text.Trim.Replace("*", "%").ToUpper)
            Dim Table As New DataTable
            Dim From As New SqlClient.SqlDataAdapter(Komut)
            From.Fill(Table)
            GridControl1.DataSource = Table
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub Sec()
        If GridViewPotListesi.FocusedRowHandle < 0 Then Exit Sub
        Dim Row = GridViewPotListesi.GetDataRow(GridViewPotListesi.FocusedRowHandle)
        If FormDialog Then
            Result.Add(New IResult With {.SatKod = Row("SATKOD").ToString.Trim, .Unvan1 = Row("SATUNVAN").ToString})
            DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub txtAra_TextChanged(sender As Object, e As EventArgs) Handles txtAra.TextChanged
        List()
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Sec()
    End Sub

    Private Sub FrmListPotKart_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then Sec()
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
