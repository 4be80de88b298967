' Drives one editing form through editor and button event handlers. Lookup buttons open list
' dialogs and copy the first selected row into an editor or into the focused address row. The
' status text in txtdurum decides which tabs, buttons and fields are available. File attachments
' are stored as bytes in a DOKUMAN table in the master database, and can be opened, saved or
' deleted from a grid. Insert and delete share the form's Baglan connection and Komut command,
' then call DokumanGetir to reload the list. Each handler catches its own exceptions and reports
' them through Msg.Hata.
Imports ObredexCommon.Obredex.Editors
Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Controls
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.BaseForm
Imports System.Drawing.Imaging
Imports DevExpress.XtraEditors
Imports System.IO


Partial Public Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One handler serves eight special-code editors. Each editor's Tag holds the code group passed
    ''' to the list, with the card's own module. The first selected row fills the
    ''' editor.
    ''' </summary>
    Private Sub txtsatozkod1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtsatozkod5.ButtonClick, txtcarsektorgrupkodu.ButtonClick, txtsatozkod4.ButtonClick, txtsatozkod2.ButtonClick, txtcarbolgegrupkodu.ButtonClick, txtsatozkod3.ButtonClick, txtsatozkod1.ButtonClick, txtsatasgrupkodu.ButtonClick
        Try
            ' The Tag is converted with CInt, so an editor whose Tag is empty or not numeric
            ' throws here and the error goes to Msg.Hata instead of opening the list.
            Dim x As New ObredexForms.FrmListOzkod(CInt(TryCast(sender, ButtonEdit).Tag), modul)

            If x.ShowDialog = DialogResult.OK Then
                ' Only the first entry of Result is read, so any further selected rows are
                ' dropped.
                TryCast(sender, ButtonEdit).Text = x.Result(0).OzKod
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtsatcarkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOzelKartNo.ButtonClick
        Try
            ' Button 0 copies a chosen card code into txtOzelKartNo. Button 1 opens the accounting
            ' card form and reads nothing back from it. Any other button index does nothing.
            If e.Button.Index = 0 Then
                Dim x As New FrmListCarKart(True)
                If x.ShowDialog = DialogResult.OK Then
                    txtOzelKartNo.Text = x.Result(0).CarKod
                End If
            ElseIf e.Button.Index = 1 Then
                Dim n = New ObredexMuhasebeForms.FrmMuhasebeKarti()
                n.ShowDialog()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub chksatkaraliste_CheckedChanged(sender As Object, e As EventArgs) Handles chksatkaraliste.CheckedChanged
        Try
            ' The four panels alt, ust, sol and sag move together: unchecked hides all of them,
            ' checked shows all of them.
            If chksatkaraliste.Checked = False Then
                alt.Visible = False
                ust.Visible = False
                sol.Visible = False
                sag.Visible = False
            Else
                alt.Visible = True
                ust.Visible = True
                sol.Visible = True
                sag.Visible = True
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    Private Sub txtdurum_EditValueChanged(sender As Object, e As EventArgs) Handles txtdurum.EditValueChanged
        Try
            ' These three exact strings mark a record that has not been saved. Everything that
            ' needs a stored record is disabled or hidden: navigation, delete, statement, print,
            ' the qualify button and the detail tabs. The order, service and shipping tabs are not
            ' touched in this branch, so they keep whatever state they had before.
            If txtdurum.Text = "Yeni Cari Kartı" Or txtdurum.Text = "Yeni Potansiyel Müşteri Adayı" Or txtdurum.Text = "Yeni Potansiyel Tedarikçi Adayı" Then
                btnCariEkstre.Enabled = False
                btnSil.Enabled = False
                txtdurum.ForeColor = Color.Black
                txtdurum.BackColor = Color.White
                tabAktivite.PageVisible = False
                tabDetay.PageVisible = False
                GroupControl14.Visible = False
                tabTedarikBilgileri.PageVisible = False
                BarSubItem3.Enabled = False
                tabTeknikNotlar.PageVisible = False
                btnSonraki.Enabled = False
                btnOnceki.Enabled = False
                btnSon.Enabled = False
                btnIlk.Enabled = False
                btnNitelikliHaleGetir.Enabled = False
                btnNitelikliHaleGetir.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                btnYazdir.Enabled = False
                ' The two prospect statuses lock the accounting code and txtekchar1. A plain new
                ' card leaves both editable.
                If txtdurum.Text = "Yeni Potansiyel Müşteri Adayı" Or txtdurum.Text = "Yeni Potansiyel Tedarikçi Adayı" Then
                    txtmuhkodu.Enabled = False
                    txtekchar1.Enabled = False
                Else
                    txtmuhkodu.Enabled = True
                    txtekchar1.Enabled = True
                End If
            Else
                ' Existing record: the statement, delete, navigation and print buttons are
                ' enabled, and the status box turns white on red to stand out.
                btnCariEkstre.Enabled = True
                btnSil.Enabled = True
                txtdurum.ForeColor = Color.White
                txtdurum.BackColor = Color.Red
                tabAktivite.PageVisible = True
                tabDetay.PageVisible = True
                tabTedarikBilgileri.PageVisible = True
                BarSubItem3.Enabled = True
                tabTeknikNotlar.PageVisible = True
                btnSonraki.Enabled = True
                btnOnceki.Enabled = True
                btnSon.Enabled = True
                btnIlk.Enabled = True
                txtmuhkodu.Enabled = True
                txtekchar1.Enabled = True


                btnYazdir.Enabled = True
                ' Saved prospect statuses disable the statement button and show the qualify
                ' button. They also lock the accounting code and txtekchar1 and hide the supply,
                ' order, service and shipping areas. Only the first comparison trims the text, so
                ' the second string must match exactly.
                If txtdurum.Text.Trim = "Eski Potansiyel Müşteri Adayı" Or txtdurum.Text = "Eski Potansiyel Tedarikçi Adayı" Then
                    btnCariEkstre.Enabled = False
                    btnNitelikliHaleGetir.Enabled = True
                    btnNitelikliHaleGetir.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    txtmuhkodu.Enabled = False
                    txtekchar1.Enabled = False
                    GroupControl14.Visible = False
                    tabTedarikBilgileri.PageVisible = False
                    tabSiparis.PageVisible = False
                    tabServis.PageVisible = False
                    tabSevkiyat.PageVisible = False
                Else
                    btnCariEkstre.Enabled = True
                    btnNitelikliHaleGetir.Enabled = False
                    btnNitelikliHaleGetir.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    txtmuhkodu.Enabled = True
                    txtekchar1.Enabled = True
                    GroupControl14.Visible = True
                    tabTedarikBilgileri.PageVisible = True
                    ' For other saved records, the order, service and shipping tabs follow the
                    ' module flags in Islemler.Config(0). A module that is switched off keeps its
                    ' tab hidden.
                    tabSiparis.PageVisible = Islemler.Config(0).MdlSiparis
                    tabServis.PageVisible = Islemler.Config(0).MdlSatisSonrasiDestek
                    tabSevkiyat.PageVisible = Islemler.Config(0).MdlIrsaliye
                End If
            End If
            ' Runs last, after either branch has set the controls, so nothing this handler sets
            ' afterwards can undo its changes.
            LisansDenetleme()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtyol_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtyol.ButtonClick
        Try
            ' Only fills the path box. The file is read and stored later, by the save button in
            ' WindowsUIButtonPanel1_ButtonClick.
            Dim acdialog As New OpenFileDialog
            acdialog.Title = "Dosya Seçiniz ..."
            If acdialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txtyol.Text = acdialog.FileName.ToString.Trim()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub WindowsUIButtonPanel1_ButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.ButtonEventArgs) Handles WindowsUIButtonPanel1.ButtonClick
        Try
            ' GroupIndex 1 saves the selected file as a new document. A button captioned "Yeni"
            ' clears the document fields.
            If e.Button.Properties.GroupIndex = 1 Then
                Try
                    ' Both a file path and a document type are required before the file is
                    ' touched.
                    If txtyol.Text.Trim = "" Then
                        Msg.Mesaj("Lütfen Dosya Seçimi Yapınız ...", True)
                        Exit Sub
                    End If
                    If txtdoktip.Text.Trim = "" Then
                        Msg.Mesaj("Lütfen Döküman Tipi Seçiniz ...", True)
                        Exit Sub
                    End If

                    Dim exx As String = ""
                    ' FileInfo.Length throws for a path that does not exist, so a missing file
                    ' ends in the inner Catch and nothing is inserted.
                    Dim fileinf As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(txtyol.Text.Trim)
                    exx = fileinf.Extension

                    Dim veri() As Byte
                    ' The size is in kilobytes and the limit is 5120 KB, which is 5 MB. A
                    ' 6,000,000-byte file gives about 5859.4 and is refused. A 5,242,880-byte file
                    ' gives exactly 5120 and passes, because the test is strictly greater than.
                    Dim dosyaboyutu As Double = (fileinf.Length) / 1024

                    If (dosyaboyutu) > 5120 Then
                        Msg.Mesaj("İzin Verilen Dosya Boyutunu Aştınız ... " & vbNewLine &
                                  "Maximum 5 MB'a Kadar Dosya Ekleyebilirsiniz ...", True)
                        Exit Sub

                    Else
                        Dim filepath As String = txtyol.Text.Trim()

                        veri = IO.File.ReadAllBytes(filepath)
                        txtyol.Text = filepath

                        ' The shared connection is closed first if it was left open, so Open never
                        ' runs on an already open connection.
                        If Baglan.State = ConnectionState.Open Then
                            Baglan.Close()
                        End If
                        Baglan.Open()
                        Komut.Connection = Baglan
                        Komut.Parameters.Clear()
                        ' The table is addressed as database..DOKUMAN, using the master database
                        ' name from Islemler.MasterName. DOKKONU is fixed at 1 in the SQL itself,
                        ' and every other value is passed as a parameter.
                        Komut.CommandText = "INSERT INTO " & Islemler.MasterName & "..DOKUMAN(DOKMODUL,DOKDOSYA,DOKUZANTI,DOKADI,DOKEKLEYEN,DOKTARIH,DOKKOD1,DOKKONU,DOKTIPI,DOKACIK,DOKBOYUT) VALUES(@DOKMODUL,@RESIM,@DOKUZANTI,@DOKADI," _
                               & "@DOKEKLEYEN,@DOKTARIH,@DOKKOD1,1,@DOKTIPI,@DOKACIK,@DOKBOYUT)"
                        ' The module is stored as the text of its integer value.
                        Komut.Parameters.AddWithValue("@DOKMODUL", CInt(modul).ToString)
                        Komut.Parameters.AddWithValue("@RESIM", veri)
                        Komut.Parameters.AddWithValue("@DOKUZANTI", exx)
                        Komut.Parameters.AddWithValue("@DOKADI", fileinf.Name.ToString.Trim)
                        Komut.Parameters.AddWithValue("@DOKEKLEYEN", CStr(KulKod))
                        Komut.Parameters.AddWithValue("@DOKTARIH", Now.ToString("yyyyMMdd HH:mm:ss"))
                        ' DOKKOD1 ties the document to the current card through the code in
                        ' txtsatkod.
                        Komut.Parameters.AddWithValue("@DOKKOD1", txtsatkod.Text.Trim)
                        ' The type is taken from EditValue, the editor's underlying value, not
                        ' from the Text that was checked for blank above.
                        Komut.Parameters.AddWithValue("@DOKTIPI", txtdoktip.EditValue.ToString)
                        Komut.Parameters.AddWithValue("@DOKACIK", txtdokacik.Text.Trim)
                        ' The size is stored as kilobyte text with any comma turned into a dot.
                        ' For example, 1536 bytes gives 1.5, which a comma-decimal culture formats
                        ' as "1,5" and which is stored as "1.5".
                        Komut.Parameters.AddWithValue("@DOKBOYUT", Replace(CDec(fileinf.Length / 1024).ToString, ",", ".").ToString)
                        Komut.ExecuteNonQuery()

                        ' If the insert throws, this close is skipped, but the check before the
                        ' next Open closes the connection anyway.
                        If Baglan.State = ConnectionState.Open Then
                            Baglan.Close()
                        End If
                        ' Clearing txtdokid can raise txtdokid_EditValueChanged, which enables
                        ' panel button 2 again.
                        txtyol.Text = ""
                        txtdokacik.Text = ""
                        txtdoktip.Text = ""
                        txtdokid.Text = ""
                        ' Reloads the document grid so the new row is listed.
                        DokumanGetir()
                        Msg.Mesaj("Kayıt İşlemi Tamamlandı ...", False)
                    End If
                Catch ex As Exception
                    Msg.Hata(ex)
                End Try
            ElseIf e.Button.Properties.GroupIndex = 2 Then

            ElseIf e.Button.Properties.Caption = "Sil" Then

            ElseIf e.Button.Properties.Caption = "Yeni" Then
                ' Only clears the inputs; the database is not touched.
                txtyol.Text = ""
                txtdokacik.Text = ""
                txtdoktip.Text = ""
                txtdokid.Text = ""
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Try
            If e.Button.Index = 0 Then
                ' Button 0 writes the focused row's stored bytes to a temporary file and opens it
                ' with the shell's default program.
                Dim resim() As Byte = CType(GridViewDokumanListesi.GetFocusedRowCellValue("DOKDOSYA"), Byte())
                Dim dosyauzanti As String = GridViewDokumanListesi.GetFocusedRowCellValue("DOKUZANTI").ToString.Trim
                ' GetTempFileName creates a unique .tmp file, and the stored name is appended to
                ' that path. For example, "…tmp1A.tmp" plus "rapor.pdf" ends in ".pdf", so the
                ' shell picks the program from the stored extension.
                Dim TmpFile As String = IO.Path.GetTempFileName() & GridViewDokumanListesi.GetFocusedRowCellValue("DOKADI").ToString.Trim
                Dim TmpFileInfo As New IO.FileInfo(TmpFile)

                ' The path built above is new, so OpenWrite writes into an empty file.
                Using fs As IO.FileStream = TmpFileInfo.OpenWrite()
                    fs.Write(resim, 0, resim.Length)
                End Using

                System.Diagnostics.Process.Start(TmpFile)


            ElseIf e.Button.Index = 1 Then

                ' Delete needs at least one row; on an empty grid the handler returns before
                ' asking anything.
                If GridViewDokumanListesi.DataRowCount = 0 Then
                    Exit Sub
                End If

                ' Only an OK answer continues to the delete.
                If Msg.Sor("Dokümanı Silmek İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                Else
                    Exit Sub
                End If

                If Baglan.State = ConnectionState.Open Then
                    Baglan.Close()
                End If
                Baglan.Open()
                Komut.Connection = Baglan
                Komut.Parameters.Clear()
                Komut.CommandText = "DELETE FROM " & Islemler.MasterName & "..DOKUMAN WHERE DOKID=@DOKID"
                ' The row to delete is found by the DOKID of the focused grid row.
                Komut.Parameters.AddWithValue("@DOKID", GridViewDokumanListesi.GetFocusedRowCellValue("DOKID").ToString.Trim)
                Komut.ExecuteNonQuery()
                Baglan.Close()
                ' Reloads the grid so the deleted document disappears from the list.
                DokumanGetir()
                Msg.Mesaj("Doküman Başarıyla Silindi ...", False)
            Else
                ' Any button other than open (0) and delete (1) saves a copy. The dialog suggests
                ' the stored name and filters on the stored extension (which keeps its dot).
                Dim savedlg As New SaveFileDialog
                savedlg.FileName = GridViewDokumanListesi.GetFocusedRowCellValue("DOKADI").ToString.Trim
                savedlg.Filter = "Dosya (*" & GridViewDokumanListesi.GetFocusedRowCellValue("DOKUZANTI").ToString.Trim & ")|*" & GridViewDokumanListesi.GetFocusedRowCellValue("DOKUZANTI").ToString.Trim
                If savedlg.ShowDialog = DialogResult.OK Then
                    Dim resim() As Byte = CType(GridViewDokumanListesi.GetFocusedRowCellValue("DOKDOSYA"), Byte())
                    Dim dosyauzanti As String = GridViewDokumanListesi.GetFocusedRowCellValue("DOKUZANTI").ToString.Trim
                    Dim TmpFile As String = savedlg.FileName
                    Dim TmpFileInfo As New IO.FileInfo(TmpFile)
                    ' Create truncates an existing file, so saving over a chosen path replaces it
                    ' completely.
                    Using fs As IO.FileStream = TmpFileInfo.Create()
                        fs.Write(resim, 0, resim.Length)
                    End Using

                    ' After saving, the copy is also opened with its default program.
                    System.Diagnostics.Process.Start(TmpFile)

                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtdokid_EditValueChanged(sender As Object, e As EventArgs) Handles txtdokid.EditValueChanged
        Try
            If txtdokid.Text.Trim = "" Then
                ' Panel button 2 is enabled only while no document id is shown in txtdokid.
                WindowsUIButtonPanel1.Buttons(2).Properties.Enabled = True
            Else
                WindowsUIButtonPanel1.Buttons(2).Properties.Enabled = False
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
            ' The currency list is shown on its own, and no result is read from it.
            Dim x As New ObredexForms.FrmListDovizKod()

            x.ShowDialog()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKayitBilgisi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKayitBilgisi.ItemClick
        Try

            ' The Kaydet permission is checked first. Record information opens only for the three
            ' saved statuses, keyed by module, 0 and the card code.
            If Not Yetki.Cari(Obredex.Yetki.Cari.Kaydet, True) Then Exit Sub
            If txtdurum.Text = "Eski Cari Kartı" Or txtdurum.Text = "Eski Potansiyel Müşteri Adayı" Or txtdurum.Text = "Eski Potansiyel Tedarikçi Adayı" Then
                Dim x As New FrmKayitBilgi(modul, 0, txtsatkod.Text.Trim)
                x.ShowDialog()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    Private Sub BarButtonItem10_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        Try
            Dim x As New Exports

            ' The export depends on the selected tab, matched by page name. Tabs other than
            ' account movements and shipping export nothing.
            If XtraTabControl2.SelectedTabPage.Name = tabHesapDokumu.Name Then
                x.Excel(GridViewHesapDokumu, "Hareket Listesi", Exports.ExcelFormat.xls)

            ElseIf XtraTabControl2.SelectedTabPage.Name = tabSevkiyat.Name Then
                x.Excel(GridViewSevkiyat, "Sevkiyat Listesi", Exports.ExcelFormat.xls)

            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtsatvergidaire_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtsatvergidaire.ButtonClick
        Try
            Dim x As New ObredexForms.FrmListVerdaire()
            If x.ShowDialog() = DialogResult.OK Then
                txtsatvergidaire.Text = x.Result(0).VergiDairesi
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    Private Sub seculke_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles seculke.ButtonClick
        Try

            ' The chosen country is written into the "Ülke" cell of the focused address row.
            Dim x As New ObredexForms.FrmListBolgeAdres("Ülke", ObredexForms.FrmListBolgeAdres.Bolge.Ulke)
            If x.ShowDialog = DialogResult.OK Then
                GridViewAdresler.SetFocusedRowCellValue("Ülke", x.Result(0).BolgeUlke)
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub secil_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secil.ButtonClick
        Try
            Dim ustgrup As String = ""
            ' The province list is filtered by the row's country. A blank country passes the
            ' literal "Ülke Yok" as the parent group.
            If GridViewAdresler.GetRowCellValue(GridViewAdresler.FocusedRowHandle, "Ülke").ToString <> "" Then
                ustgrup = CType(GridViewAdresler.GetRowCellValue(GridViewAdresler.FocusedRowHandle, "Ülke"), String)
            Else
                ustgrup = "Ülke Yok"
            End If
            Dim x As New ObredexForms.FrmListBolgeAdres(ustgrup, ObredexForms.FrmListBolgeAdres.Bolge.Il)
            If x.ShowDialog = DialogResult.OK Then
                GridViewAdresler.SetFocusedRowCellValue("İl", x.Result(0).BolgeIl)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub secilce_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secilce.ButtonClick
        Try
            Dim ustgrup As String = ""
            ' The district list is filtered by the row's province. A blank province passes "İl
            ' Yok" as the parent group.
            If GridViewAdresler.GetRowCellValue(GridViewAdresler.FocusedRowHandle, "İl").ToString <> "" Then
                ustgrup = CType(GridViewAdresler.GetRowCellValue(GridViewAdresler.FocusedRowHandle, "İl"), String)
            Else
                ustgrup = "İl Yok"
            End If
            Dim x As New ObredexForms.FrmListBolgeAdres(ustgrup, ObredexForms.FrmListBolgeAdres.Bolge.Ilce)
            If x.ShowDialog = DialogResult.OK Then
                GridViewAdresler.SetFocusedRowCellValue("İlçe", x.Result(0).BolgeIlce)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
