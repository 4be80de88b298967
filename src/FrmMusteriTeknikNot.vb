' Shows the notes stored in CARDETAY for one account code and lets the user add, edit and delete
' them. The constructor fills the grid, optionally opens one note by its sequence number and looks
' up the account title in CARKART or SATKART, depending on the module. The txtsirano box holds the
' sequence number of the note being edited. When it is empty or "0", a save inserts a new note,
' otherwise it updates that note, and the delete button turns on only when it has a number. The
' bekle flag tracks unsaved edits so that clearing, opening another note or closing the form asks
' first. Each database action opens the shared connection and closes it when done.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors
Public Class FrmMusteriTeknikNot
    ''' <summary>
    ''' Set by any change to the section or the note text. Cleared after loading, saving, deleting
    ''' or clearing.
    ''' </summary>
    Dim bekle As Boolean = False
    Dim carkod As String = ""
    ''' <summary>
    ''' A value of 0 means no particular note is opened at start.
    ''' </summary>
    Dim sirano As Integer = 0
    ''' <summary>
    ''' Cari reads the title from CARKART. Any other module reads it from SATKART.
    ''' </summary>
    Dim modul As Obredex.Enums.Moduller
    ''' <summary>
    ''' Each database action opens and closes this one connection object. It takes its connection
    ''' string from Islemler.Command in the constructor.
    ''' </summary>
    Dim Baglanti As New SqlConnection
    Dim msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Public Sub New(fcarkod As String, fsirano As Integer, fmodul As Obredex.Enums.Moduller)

        InitializeComponent()
        carkod = fcarkod
        sirano = fsirano
        modul = fmodul
        Baglanti.ConnectionString = Islemler.Command.Connection.ConnectionString
        If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
        Baglanti.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = Baglanti
        ' This @CARKOD parameter stays on the command and is reused by every later query in the
        ' constructor.
        cmd.Parameters.AddWithValue("@CARKOD", If(carkod, ""))
        cmd.CommandText = "select * FROM CARDETAY WITH(NOLOCK) WHERE CARDETKOD=@CARKOD ORDER BY CARDETSIRANO ASC"
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        da.Fill(dt)
        GridControl1.DataSource = dt
        ' For an Integer, Nothing equals 0, so this runs only for a nonzero sequence number.
        If Not sirano = Nothing Then
            cmd.CommandText = "select * FROM CARDETAY WITH(NOLOCK) WHERE CARDETKOD=@CARKOD and CARDETSIRANO=@SIRANO"
            cmd.Parameters.AddWithValue("@SIRANO", sirano)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                ' Filling these boxes fires their TextChanged handlers. That sets bekle and turns
                ' on the delete button, so bekle is reset at the end of the constructor.
                txtsirano.Text = sirano
                txtbolum.SelectedItem = dr.Item("CARDETBOLUM").ToString.Trim
                txtnot.Text = dr.Item("CARDETNOT").ToString.Trim
                ' The reader must be closed before ExecuteScalar below can run on the same
                ' connection.
                dr.Close()
            Else
                dr.Close()
            End If
        End If
        TextEdit1.Text = carkod
        If modul = Obredex.Enums.Moduller.Cari Then
            cmd.CommandText = "select TOP 1 CARUNVAN FROM CARKART WITH(NOLOCK) WHERE CARKOD=@CARKOD"
        Else
            cmd.CommandText = "select TOP 1 SATUNVAN FROM SATKART WITH(NOLOCK) WHERE SATKOD=@CARKOD"
        End If
        ' An account without a title row (a card not saved yet) shows an empty title.
        TextEdit2.Text = If(cmd.ExecuteScalar, "").ToString.Trim
        If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
        ' Undoes the bekle=True set by the TextChanged events while the boxes were filled above.
        bekle = False
    End Sub

    Private Sub BarButtonItem5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts a blank note. A blank sequence box makes the next save insert a new note and turns
    ''' off the delete button.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            If bekle = True Then
                If msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş." & vbNewLine & _
                           "Yinede Yeni Kayıt Açmak İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then

                Else
                    Exit Sub
                End If
            End If
            txtbolum.SelectedIndex = -1
            txtnot.Text = ""
            txtsirano.Text = ""
            ' Clearing the boxes fired TextChanged, so bekle is reset after the clearing, not
            ' before.
            bekle = False
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Serves both save buttons. Only btnKaydetYeni clears the form after saving, ready for the
    ''' next note.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick, btnKaydetYeni.ItemClick
        Try
            If txtbolum.SelectedIndex = -1 Then
                msg.Mesaj("Lütfen Bölüm Seçiniz ...", True)
                txtbolum.Focus()
                Exit Sub
            End If

            If txtnot.Text.Trim = "" Then
                msg.Mesaj("Lütfen Not Girişi Yapınız ...", True)
                txtnot.Focus()
                Exit Sub
            End If

            If msg.Sor(msg.AskSave, False) = DialogResult.OK Then

            Else
                Exit Sub
            End If
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglanti
            cmd.Parameters.AddWithValue("@CARKOD", If(carkod, ""))
            ' "0" is treated like empty, so it never refers to a stored note.
            If txtsirano.Text.Trim = "" Or txtsirano.Text.Trim = "0" Then
                ' The next number is per account, the highest existing number plus one. With no
                ' notes, ISNULL gives 0, so the first note gets 1. With notes 1 and 3, the new
                ' note gets 4.
                cmd.CommandText = "DECLARE @SIRA INT" & vbNewLine & _
                                  "SET @SIRA=(SELECT ISNULL(MAX(CARDETSIRANO),0)+1 FROM  CARDETAY WHERE CARDETKOD=@CARKOD)" & vbNewLine & _
                                  "INSERT INTO CARDETAY(CARDETKOD, CARDETSIRANO, CARDETBOLUM, CARDETNOT,CAREKLEYEN,CARGUNCELLEYEN," & vbNewLine & _
                                  "CAREKLEMETAR,CARGUNCELLEMETAR)" & vbNewLine & _
                                  "VALUES(@CARKOD,@SIRA,@BOLUM,@NOTMETNI," & vbNewLine & _
                                  "@KULKOD,@KULKOD,@EKLEMETAR,@GUNCELLEMETAR)"
                cmd.Parameters.AddWithValue("@BOLUM", txtbolum.SelectedItem.ToString.Trim)
                cmd.Parameters.AddWithValue("@NOTMETNI", txtnot.Text.Trim)
                ' Appending "" sends the numeric user code as text, so 1 goes as "1".
                cmd.Parameters.AddWithValue("@KULKOD", Islemler.KulKod & "")
                ' Both dates are sent as text in yyyyMMdd HH:mm:ss form, such as 20240105
                ' 14:30:00.
                cmd.Parameters.AddWithValue("@EKLEMETAR", Now.ToString("yyyyMMdd HH:mm:ss"))
                cmd.Parameters.AddWithValue("@GUNCELLEMETAR", Now.ToString("yyyyMMdd HH:mm:ss"))
                cmd.ExecuteNonQuery()
            Else
                cmd.CommandText = "UPDATE CARDETAY" & vbNewLine & _
                                  "SET CARDETBOLUM=@BOLUM,CARDETNOT=@NOTMETNI," & vbNewLine & _
                                  "CARGUNCELLEYEN=@KULKOD,CARGUNCELLEMETAR=@GUNCELLEMETAR" & vbNewLine & _
                                  "where CARDETKOD=@CARKOD AND CARDETSIRANO=@SIRANO"
                cmd.Parameters.AddWithValue("@BOLUM", txtbolum.SelectedItem.ToString.Trim)
                cmd.Parameters.AddWithValue("@NOTMETNI", txtnot.Text.Trim)
                cmd.Parameters.AddWithValue("@KULKOD", Islemler.KulKod & "")
                cmd.Parameters.AddWithValue("@GUNCELLEMETAR", Now.ToString("yyyyMMdd HH:mm:ss"))
                ' The number from the box is sent as text and picks the note of this account to
                ' overwrite.
                cmd.Parameters.AddWithValue("@SIRANO", txtsirano.Text.Trim)
                cmd.ExecuteNonQuery()
            End If
            ' The grid is reloaded after each save so it shows the new or changed row and its
            ' number.
            cmd.CommandText = "select * FROM CARDETAY WITH(NOLOCK) WHERE CARDETKOD=@CARKOD ORDER BY CARDETSIRANO ASC"
            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            GridControl1.DataSource = dt
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            msg.Mesaj(msg.Saved, False)
            ' The button is identified by comparing the clicked item's name with btnKaydetYeni's
            ' name.
            If e.Item.Name.ToString.Trim = btnKaydetYeni.Name Then
                txtbolum.SelectedIndex = -1
                txtnot.Text = ""
                txtsirano.Text = ""
                txtbolum.Focus()
            End If
            bekle = False

        Catch ex As Exception
            msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With unsaved edits, the close goes ahead only if the user confirms. Otherwise it is
    ''' cancelled.
    ''' </summary>
    Private Sub FrmMusteriTeknikNot_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If bekle = True Then
                If msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş." & vbNewLine & _
                        "Yinede Pencereyi Kapatmak İstermisiniz ...", True) = DialogResult.OK Then
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
            Else
                e.Cancel = False
            End If
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Both the section box and the note box mark the form as having unsaved edits.
    ''' </summary>
    Private Sub txtbolum_TextChanged(sender As Object, e As EventArgs) Handles txtbolum.TextChanged, txtnot.TextChanged
        Try
            bekle = True
        Catch ex As Exception : End Try
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            ' A negative row handle means no data row is focused, so nothing is opened.
            If Not GridView1.FocusedRowHandle < 0 Then
                If bekle = True Then
                    If msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş ..." & vbNewLine & _
                               "Yinede Kaydı Açmak İstediğinizden Emin misiniz .", True) = DialogResult.OK Then

                    Else
                        Exit Sub
                    End If
                End If
                txtsirano.Text = GridView1.GetFocusedRowCellValue("CARDETSIRANO").ToString.Trim
                txtbolum.SelectedItem = GridView1.GetFocusedRowCellValue("CARDETBOLUM").ToString.Trim
                txtnot.Text = GridView1.GetFocusedRowCellValue("CARDETNOT").ToString.Trim
                ' Filling the boxes above fired TextChanged, so the note just loaded counts as
                ' unchanged.
                bekle = False
            End If
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Deletes the note shown in the boxes, found by its sequence number within this account. Then
    ''' it reloads the grid and clears the form.
    ''' </summary>
    Private Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnsil.ItemClick
        Try
            If msg.Sor(msg.AskDelete, True) = DialogResult.OK Then

            Else
                Exit Sub
            End If

            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglanti
            cmd.CommandText = "delete from CARDETAY WHERE CARDETSIRANO=@SIRANO AND CARDETKOD=@CARKOD"
            cmd.Parameters.AddWithValue("@SIRANO", txtsirano.Text.Trim)
            cmd.Parameters.AddWithValue("@CARKOD", If(carkod, ""))
            cmd.ExecuteNonQuery()
            cmd.CommandText = "select * FROM CARDETAY WITH(NOLOCK) WHERE CARDETKOD=@CARKOD ORDER BY CARDETSIRANO ASC"
            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            GridControl1.DataSource = dt
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            txtbolum.SelectedIndex = -1
            txtnot.Text = ""
            txtsirano.Text = ""
            txtbolum.Focus()
            bekle = False
        Catch ex As Exception
            ' Closes the connection if the delete or the reload fails, so the next action starts
            ' fresh.
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps delete off while no stored note is open, that is, while the box is empty or "0".
    ''' </summary>
    Private Sub txtsirano_TextChanged(sender As Object, e As EventArgs) Handles txtsirano.TextChanged
        Try
            If txtsirano.Text.Trim = "" Or txtsirano.Text.Trim = "0" Then
                btnsil.Enabled = False
            Else
                btnsil.Enabled = True
            End If
        Catch ex As Exception : End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try

        Catch ex As Exception : End Try
    End Sub
End Class
