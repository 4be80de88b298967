' Shows the stored and previously used addresses of one account so the user can pick one, and
' hands the pick back through IResult. The constructor stores Carkod and Mdl and then calls Liste.
' Liste fills GridControl1 with addresses found on order, dispatch and invoice headers, and fills
' GridControl2 with the rows in ADRESLER. It also builds one RadioGroup1 item per module label
' found in the first grid. Double-clicking a row copies its fields into IResult and sets
' DialogResult to OK, so the caller reads IResult after ShowDialog returns.
Imports ObredexCommon
Imports ObredexCommon.Obredex.Data.Eta.Models.ModelCariGrup
Imports DevExpress
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon.Obredex.Enums
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Public Class FrmListCarAdres
    Dim Carkod As String
    Dim Baglan As New SqlConnection(ObredexCommon.Islemler.Command.Connection.ConnectionString)
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    ''' <summary>
    ''' Is never reset, so fields a double-click handler does not set keep their earlier or default
    ''' values.
    ''' </summary>
    Public IResult As New Result
    ''' <summary>
    ''' Its integer value selects the ADRESLER rows whose ADRMODUL matches.
    ''' </summary>
    Dim Mdl As ObredexCommon.Obredex.Enums.Moduller
    Public Sub New(_Carkod As String, _mdl As Moduller)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Carkod = _Carkod
        Mdl = _mdl
        ' Runs before the form is shown, and only after Carkod and Mdl are set, because both
        ' queries read them.
        Liste()

    End Sub
    ''' <summary>
    ''' Any failure is reported to the user, and the form then opens with whatever was loaded.
    ''' </summary>
    Sub Liste()
        Try
            ' Calling Open on an already open connection throws, so an open connection is closed
            ' first.
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            Baglan.Open()
            Dim Cmd As New SqlCommand
            Cmd.Connection = Baglan
            Cmd.Parameters.Add("@CARKOD", SqlDbType.VarChar, 40).Value = Carkod
            ' UNION ALL takes its column names from the first SELECT, so every row carries SIPFIS*
            ' column names and a MODUL label. DISTINCT removes duplicates within one table only,
            ' so an address found on both an order and an invoice appears twice. The <>'' test
            ' drops rows whose six fields are all empty. With default null handling it also drops
            ' rows where any of those fields is NULL.
            Cmd.CommandText = "SELECT * FROM(" & vbNewLine &
                              "SELECT DISTINCT 'SİPARİŞ' MODUL,SIPFISADRES1,SIPFISADRES2,SIPFISADRES3,SIPFISIL,SIPFISILCE,SIPFISULKE FROM " & Islemler.SirketName & "..SIPFIS WHERE SIPFISCARKOD=@CARKOD" & vbNewLine &
                              "AND SIPFISADRES1 + SIPFISADRES2 + SIPFISADRES3 + SIPFISIL+SIPFISILCE+SIPFISULKE<>''" & vbNewLine &
                              "UNION ALL" & vbNewLine &
                              "SELECT DISTINCT 'İRSALİYE',IRSFISADRES1,IRSFISADRES2,IRSFISADRES3,IRSFISIL,IRSFISILCE,IRSFISULKE FROM " & Islemler.SirketName & "..IRSFIS WHERE IRSFISCARKOD=@CARKOD" & vbNewLine &
                              "AND IRSFISADRES1 + IRSFISADRES2 + IRSFISADRES3 + IRSFISIL+IRSFISILCE+IRSFISULKE<>''" & vbNewLine &
                              "UNION ALL" & vbNewLine &
                              "SELECT DISTINCT 'FATURA',FATFISADRES1,FATFISADRES2,FATFISADRES3,FATFISIL,FATFISILCE,FATFISULKE FROM " & Islemler.SirketName & "..FATFIS WHERE FATFISCARKOD=@CARKOD" & vbNewLine &
                              "AND FATFISADRES1 + FATFISADRES2 + FATFISADRES3 + FATFISIL+FATFISILCE+FATFISULKE<>'')SS"
            ' The adapter keeps a reference to Cmd, so the second Fill below reuses the same
            ' connection and @CARKOD parameter with the new text.
            Dim Da As New SqlDataAdapter(Cmd)
            Dim Dt As New DataTable
            Da.Fill(Dt)
            GridControl1.DataSource = Dt

            ' The correlated subquery adds BASKOD by matching module and item number with BASKONU
            ' 41. SQL Server raises an error if it matches more than one row.
            Cmd.CommandText = "select (SELECT BASKOD FROM " & Islemler.SirketName & "..BASLIKTAN WITH(NOLOCK)" & vbNewLine &
                              "WHERE BASMODUL=ADRMODUL AND BASKONU=41 AND BASITEMNO=ADRITEMNO) BASKOD,* from " & Islemler.SirketName & "..ADRESLER WITH(NOLOCK)" & vbNewLine &
                            "WHERE ADRMODUL='" & CInt(Mdl) & "' AND ADRKOD1=@CARKOD ORDER BY ADRITEMNO"
            Dim Dt2 As New DataTable
            Da.Fill(Dt2)
            GridControl2.DataSource = Dt2
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            ' Index 0 is reserved for this item; the selection handler treats index 0 as clearing
            ' the filter.
            RadioGroup1.Properties.Items.Add(New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Value = "Tümü", .Description = "Tümü"})
            ' Adds each new MODUL value once, in order of first appearance. For example, rows
            ' labelled A, A, B give the items Tümü, A, B.
            For i = 0 To Dt.Rows.Count - 1
                Dim Kontrol As Integer = 0
                For j = 0 To RadioGroup1.Properties.Items.Count - 1
                    If Dt(i)(0).ToString = RadioGroup1.Properties.Items.Item(j).Description Then
                        Kontrol += 1
                        Exit For
                    End If
                Next
                If Kontrol = 0 Then
                    RadioGroup1.Properties.Items.Add(New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Value = Dt(i)(0).ToString, .Description = Dt(i)(0).ToString})
                End If
            Next
            ' Starts on the Tümü item so every previous address is visible.
            RadioGroup1.SelectedIndex = 0
        Catch ex As Exception
            Msg.Hata(ex)
        Finally
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
        End Try
    End Sub
    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            ' A negative handle means no data row is focused; nothing is returned and the dialog
            ' stays open.
            If GridViewOncekiAdresler.FocusedRowHandle >= 0 Then
                ' SIPFIS* names work for dispatch and invoice rows too, because of the union's
                ' column naming.
                IResult.ADRADRES1 = GridViewOncekiAdresler.GetFocusedRowCellValue("SIPFISADRES1").ToString.Trim
                IResult.ADRADRES2 = GridViewOncekiAdresler.GetFocusedRowCellValue("SIPFISADRES2").ToString.Trim
                IResult.ADRADRES3 = GridViewOncekiAdresler.GetFocusedRowCellValue("SIPFISADRES3").ToString.Trim
                IResult.ADRIL = GridViewOncekiAdresler.GetFocusedRowCellValue("SIPFISIL").ToString.Trim
                IResult.ADRILCE = GridViewOncekiAdresler.GetFocusedRowCellValue("SIPFISILCE").ToString.Trim
                IResult.ADRULKE = GridViewOncekiAdresler.GetFocusedRowCellValue("SIPFISULKE").ToString.Trim
                ' Setting DialogResult on a modal form closes it and returns OK to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the MODUL column to the chosen description, or clears the filter with an empty value
    ''' for index 0. Errors here are silently ignored.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroup1.SelectedIndexChanged
        Try
            If RadioGroup1.SelectedIndex = 0 Then
                GridViewOncekiAdresler.SetAutoFilterValue(GridViewOncekiAdresler.Columns("MODUL"), "", Columns.AutoFilterCondition.Default)
            Else
                GridViewOncekiAdresler.SetAutoFilterValue(GridViewOncekiAdresler.Columns("MODUL"), RadioGroup1.Properties.Items.Item(RadioGroup1.SelectedIndex).Description, Columns.AutoFilterCondition.Equals)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub XtraTabControl1_CustomHeaderButtonClick(sender As Object, e As DevExpress.XtraTab.ViewInfo.CustomHeaderButtonEventArgs) Handles XtraTabControl1.CustomHeaderButtonClick
        Try
            Dim grid As Views.Grid.GridView
            ' Any tab other than XtraTabPage1 exports the account-address grid.
            If XtraTabControl1.SelectedTabPage.Name = "XtraTabPage1" Then
                grid = GridViewOncekiAdresler
            Else
                grid = GridViewCariAdresler
            End If
            Dim FrmExport As New ObredexForms.FrmExport(grid, Me.Text)
            FrmExport.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridControl2_DoubleClick(sender As Object, e As EventArgs) Handles GridControl2.DoubleClick
        Try
            If GridViewCariAdresler.FocusedRowHandle >= 0 Then
                IResult.ADRADRES1 = GridViewCariAdresler.GetFocusedRowCellValue("ADRADRES1").ToString.Trim
                IResult.ADRADRES2 = GridViewCariAdresler.GetFocusedRowCellValue("ADRADRES2").ToString.Trim
                IResult.ADRADRES3 = GridViewCariAdresler.GetFocusedRowCellValue("ADRADRES3").ToString.Trim
                IResult.ADRIL = GridViewCariAdresler.GetFocusedRowCellValue("ADRIL").ToString.Trim
                IResult.ADRILCE = GridViewCariAdresler.GetFocusedRowCellValue("ADRILCE").ToString.Trim
                IResult.ADRULKE = GridViewCariAdresler.GetFocusedRowCellValue("ADRULKE").ToString.Trim
                IResult.ADRPOSTAKOD = GridViewCariAdresler.GetFocusedRowCellValue("ADRPOSTAKOD").ToString.Trim
                IResult.ADRTEL1 = GridViewCariAdresler.GetFocusedRowCellValue("ADRTEL1").ToString.Trim
                IResult.ADRYETKILI = GridViewCariAdresler.GetFocusedRowCellValue("ADRYETKILI").ToString.Trim
                ' ADRITEMNO is stored in ADRTIP. A non-numeric value makes CInt throw, which is
                ' reported and leaves the dialog open.
                IResult.ADRTIP = CInt(GridViewCariAdresler.GetFocusedRowCellValue("ADRITEMNO").ToString.Trim)
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adds no members; it only gives IResult a type nested in this form.
    ''' </summary>
    Public Class Result
        Inherits ObredexCommon.Obredex.Data.Eta.Models.ModelCariGrup.ADRESLER
    End Class
End Class
