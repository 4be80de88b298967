' Loads and acts on the tabs and toolbar buttons of FrmCariKart for the card whose code is in
' txtsatkod. Changing the selected tab runs a loader that checks permissions, queries the company
' database through the shared Baglan connection, and binds a fresh DataTable to that tab's grid.
' Other handlers open modal forms to edit, create or export rows, set the logo image, or turn a
' potential card into a Cari card. The handlers share the form state modul, Bekle, txtsatkod and
' txtdurum. Each loader closes Baglan before opening it and closes it again when it finishes.
Imports ObredexCommon
Imports ObredexCommon.Obredex

Partial Public Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Resimler"


    ''' <summary>
    ''' Opens the price-type list as a modal dialog. Only an OK result copies FiyNo from the first
    ''' returned row into the text box. Any other result leaves the text unchanged.
    ''' </summary>
    Private Sub txtSatSatisFiyNo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSatSatisFiyNo.ButtonClick
        Try


            Dim FrmFiyatTip As New ObredexForms.FrmListStkFiyatTip()

            If FrmFiyatTip.ShowDialog = DialogResult.OK Then
                ' Result(0) expects at least one row whenever the dialog returns OK. If it is
                ' empty, the catch below reports the error.
                txtSatSatisFiyNo.Text = FrmFiyatTip.Result(0).FiyNo
            End If


        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a JPG, PNG or GIF file and shows it in txtlogo, replacing the current
    ''' image.
    ''' </summary>
    Private Sub btnFotoEkle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFotoEkle.ItemClick
        Try
            ' Resim dosyası seçmek için bir OpenFileDialog kullanın
            Dim openFileDialog As New OpenFileDialog()
            openFileDialog.Filter = "Resim Dosyaları (*.JPG;*.PNG;*.GIF)|*.jpg;*.png;*.gif"
            If openFileDialog.ShowDialog() = DialogResult.OK Then
                ' Seçilen resmi pictureBox'a yükleyin
                Dim eskiResim = txtlogo.Image
                ' Reads the whole file into memory first, so the image is built from a
                ' MemoryStream rather than directly from the file on disk.
                txtlogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(openFileDialog.FileName)))
                ' The old image is disposed only after the new one has been assigned. If reading
                ' or decoding throws, the control keeps its old image.
                If eskiResim IsNot Nothing Then eskiResim.Dispose()
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnFotoKaldir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFotoKaldir.ItemClick

        Try
            ' Shows the ResimYok resource instead of setting Nothing, so txtlogo still holds an
            ' image after removal.
            txtlogo.Image = My.Resources.ResimYok
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Runs on a grid double-click and on the edit button. A negative FocusedRowHandle, meaning no
    ''' data row is focused, does nothing. A DBNull cell becomes "" through ToString, CInt("")
    ''' throws, and the catch reports it.
    ''' </summary>
    Private Sub GridControl6_DoubleClick(sender As Object, e As EventArgs) Handles GridControl6.DoubleClick, btnAktiviteDuzenle.ItemClick
        Try
            If GridViewAktivite.FocusedRowHandle >= 0 Then
                Dim TREFNO As Integer = CInt(GridViewAktivite.GetFocusedRowCellValue("TEKAKTREFNO").ToString)
                Dim TMODUL As Integer = CInt(GridViewAktivite.GetFocusedRowCellValue("TEKAKTMODUL").ToString)
                Dim frm As New ObredexCrmForms.FrmAktivite(0, txtsatkod.Text.Trim, TMODUL)
                ' When TEKAKTREFNO is 0, the trimmed card code is passed as the third argument;
                ' otherwise an empty string is passed.
                frm.Eski_teklifduz_activite(TREFNO, CInt(GridViewAktivite.GetFocusedRowCellValue("TEKAKTSIRANO").ToString), If(TREFNO = 0, txtsatkod.Text.Trim, ""))
                frm.ShowDialog()
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

#Region "Sevkiyat "

    ''' <summary>
    ''' Fills GridControl8 with the line items of non-cancelled IRSFIS rows that have IRSFISGCFLAG =
    ''' 2 and belong to this card. Without view permission it returns before any query runs.
    ''' </summary>
    Sub SevkiyatGetir()
        Try
            If Not Yetki.Irsaliye(Yetki.Irsaliye.Bakabilir, True) Then Return

            ' Closing first stops Open from throwing when an earlier call left the shared
            ' connection open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd = New SqlClient.SqlCommand
            cmd.Connection = Baglan
            ' IRSTIP is 'Bekliyor' when IRSFISFATREFNO is 0 and 'Teslim Edildi' otherwise. Only
            ' IRSHAR carries the SirketName database prefix; IRSFIS is resolved in the
            ' connection's current database.
            cmd.CommandText = "SELECT IRSHARREFNO,IRSHARTAR,IRSHARSTKKOD,IRSHARSTKCINS,IRSHARSTKBRM,IRSHARMIKTAR,IRSHARMIKTAR2,IRSHARPARTINO,
                                             CASE WHEN IRSFISFATREFNO=0 THEN 'Bekliyor' else 'Teslim Edildi' end AS IRSTIP
                                             FROM " & Islemler.SirketName & "..IRSHAR INNER JOIN IRSFIS ON IRSFISREFNO=IRSHARREFNO
                                             WHERE IRSFISIPTALFLAG=0 AND IRSFISGCFLAG=2 and IRSFISCARKOD=@CARKOD"
            ' The card code is sent as a parameter, not concatenated, so quotes in it cannot
            ' change the SQL.
            cmd.Parameters.AddWithValue("@CARKOD", txtsatkod.Text.Trim)
            Dim da = New SqlClient.SqlDataAdapter(cmd)
            Dim dt = New DataTable
            da.Fill(dt)

            GridControl8.DataSource = dt
            ' If an exception is thrown before this line, the connection stays open until the next
            ' loader's close-then-open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region

#Region "Sipariş "

    ''' <summary>
    ''' Loads GridControl3 with this card's order lines. It needs both the view and edit
    ''' permissions. With view but not edit it returns without touching the grid or its columns.
    ''' </summary>
    Sub SiparisGetir()
        Try


            If Not Yetki.Siparis(Yetki.Siparis.Bakabilir, True) Then Return
            If Yetki.Siparis(Yetki.Siparis.Duzeltebilir, False) Then
                ' With price permission, only KDVYUZ, TUTAR and FIYAT end up visible. TOPLAMTUT is
                ' turned on above and off again below. All of these columns stay in the
                ' customization form, so the user can show them. Without price permission, every
                ' price column is hidden and removed from the customization form.
                If Yetki.Siparis(Yetki.Siparis.FiyatGorebilir, False) Then
                    colSIPHARTOPLAMTUT.Visible = True
                    colSIPHARTOPLAMTUT.OptionsColumn.ShowInCustomizationForm = True
                    colSIPHARKDVYUZ.Visible = True
                    colSIPHARKDVYUZ.OptionsColumn.ShowInCustomizationForm = True
                    colSIPHARTUTAR.Visible = True
                    colSIPHARTUTAR.OptionsColumn.ShowInCustomizationForm = True
                    colSIPHARFIYAT.Visible = True
                    colSIPHARFIYAT.OptionsColumn.ShowInCustomizationForm = True
                    colSIPHARDOVKOD.Visible = False
                    colSIPHARDOVKOD.OptionsColumn.ShowInCustomizationForm = True

                    colSIPHARDOVFIYAT.Visible = False
                    colSIPHARDOVFIYAT.OptionsColumn.ShowInCustomizationForm = True
                    colSIPHARDOVTUTAR.Visible = False
                    colSIPHARDOVTUTAR.OptionsColumn.ShowInCustomizationForm = True
                    colSIPHARKDVTUTAR.Visible = False
                    colSIPHARKDVTUTAR.OptionsColumn.ShowInCustomizationForm = True
                    colSIPHARTOPLAMTUT.Visible = False
                    colSIPHARTOPLAMTUT.OptionsColumn.ShowInCustomizationForm = True
                    colSIPHARDOVKUR.Visible = False
                    colSIPHARDOVKUR.OptionsColumn.ShowInCustomizationForm = True

                Else
                    colSIPHARTOPLAMTUT.Visible = False
                    colSIPHARTOPLAMTUT.OptionsColumn.ShowInCustomizationForm = False
                    colSIPHARKDVYUZ.Visible = False
                    colSIPHARKDVYUZ.OptionsColumn.ShowInCustomizationForm = False
                    colSIPHARTUTAR.Visible = False
                    colSIPHARTUTAR.OptionsColumn.ShowInCustomizationForm = False
                    colSIPHARFIYAT.Visible = False
                    colSIPHARFIYAT.OptionsColumn.ShowInCustomizationForm = False
                    colSIPHARDOVKOD.Visible = False
                    colSIPHARDOVKOD.OptionsColumn.ShowInCustomizationForm = False

                    colSIPHARDOVFIYAT.Visible = False
                    colSIPHARDOVFIYAT.OptionsColumn.ShowInCustomizationForm = False
                    colSIPHARDOVTUTAR.Visible = False
                    colSIPHARDOVTUTAR.OptionsColumn.ShowInCustomizationForm = False
                    colSIPHARKDVTUTAR.Visible = False
                    colSIPHARKDVTUTAR.OptionsColumn.ShowInCustomizationForm = False
                    colSIPHARTOPLAMTUT.Visible = False
                    colSIPHARTOPLAMTUT.OptionsColumn.ShowInCustomizationForm = False
                    colSIPHARDOVKUR.Visible = False
                    colSIPHARDOVKUR.OptionsColumn.ShowInCustomizationForm = False
                End If

                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim cmd = New SqlClient.SqlCommand
                cmd.Connection = Baglan
                ' FISTIP is looked up per row from SIPFISTIP by the form type. SIPHAR and SIPFIS
                ' are joined with a comma join, and the WHERE clause matches them on the ref
                ' number. Rows are sorted by form date, then by tracking number.
                cmd.CommandText = " SELECT (SELECT SIPFTKOD FROM " & Islemler.SirketName & "..SIPFISTIP WHERE SIPFTNO=SIPFISTIPI) AS FISTIP,SIPHARTAR,SIPHARREFNO,SIPFISCARKOD,SIPFISCARUNVAN,
                        SIPHAREVRAKNO,SIPHARSTKKOD,SIPHARSTKCINS,SIPHARSTKBRM,SIPHARDEPOKOD,SIPHARMIKTAR,SIPHARFIYAT,SIPHARTUTAR,SIPHARDOVKOD,
                        SIPHARDOVFIYAT,SIPHARDOVTUTAR,SIPHARDOVKUR,SIPHARKDVYUZ,SIPHARKDVTUTAR,SIPHARTOPLAMTUT,SIPHARVADETAR,SIPHARTESMIKTAR,
                        SIPHARKALMIKTAR from " & Islemler.SirketName & "..SIPHAR,SIPFIS WHERE SIPFISREFNO=SIPHARREFNO AND SIPFISCARKOD=@CARKOD order by SIPFISTAR,SIPHARTAKIPNO"
                cmd.Parameters.AddWithValue("@CARKOD", txtsatkod.Text.Trim)
                Dim da = New SqlClient.SqlDataAdapter(cmd)
                Dim dt = New DataTable
                da.Fill(dt)
                GridControl3.DataSource = dt
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Else
                Return
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Data loads each time a tab is selected, so returning to a tab queries it again. Tabs not
    ''' listed in the Select Case load nothing.
    ''' </summary>
    Private Sub XtraTabControl2_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl2.SelectedPageChanged
        Try
            Select Case e.Page.Name
                Case tabSiparis.Name
                    SiparisGetir()
                Case tabSevkiyat.Name
                    SevkiyatGetir()
                Case tabTeklif.Name
                    TeklifGetir()
                Case tabServis.Name
                    ServisGetir()

            End Select
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the order form for the focused row's SIPHARREFNO. The call is modal, so it returns
    ''' after that form closes. The grid is not reloaded afterwards.
    ''' </summary>
    Private Sub GridControl3_DoubleClick(sender As Object, e As EventArgs) Handles GridControl3.DoubleClick, btnSiparisDuzenle.ItemClick
        Try
            If GridViewSiparis.FocusedRowHandle >= 0 Then
                Dim frm As New ObredexOrderForms.FrmSiparis()
                frm.Eski(CInt(GridViewSiparis.GetFocusedRowCellValue("SIPHARREFNO").ToString))
                frm.ShowDialog()
            End If


        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub XtraTabControl2_Click(sender As Object, e As EventArgs) Handles XtraTabControl2.Click

    End Sub
    ''' <summary>
    ''' Handles both new-order buttons. The purchase button (btnAlisSiparisiAcma) sets Gelen to 1
    ''' and the other button sets it to 2. The chosen form type then starts a new order that is
    ''' pre-filled with this card's code and the value "Kayıtlı".
    ''' </summary>
    Private Sub btnYeniSiparis_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAlisSiparisiAcma.ItemClick, btnSatisSiparisiAcma.ItemClick
        Try
            If Not Yetki.Siparis(Yetki.Siparis.Ekleyebilir, True) Then Return
            Dim Gelen = 0
            If e.Item.Name = btnAlisSiparisiAcma.Name Then
                Gelen = 1
            Else
                Gelen = 2
            End If
            ' A cancelled type dialog skips creating the order.
            Dim FrmFisTip As New ObredexOrderForms.FrmSipFisTipList(Gelen, Enums.FisTipKullanim.KartList)
            If FrmFisTip.ShowDialog = DialogResult.OK Then
                Dim FisTipNo = FrmFisTip.Result(0).FisTipNo
                Dim frm As New ObredexOrderForms.FrmSiparis()
                frm.Yeni(FisTipNo)
                frm.Carigetir_teklif(txtsatkod.Text.Trim, "Kayıtlı")
                frm.ShowDialog()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the order grid view and its title to the export form, which exports whatever rows and
    ''' columns the view currently holds.
    ''' </summary>
    Private Sub btnSiparisDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSiparisDisaVer.ItemClick
        Try
            Dim frm As New ObredexForms.FrmExport(GridViewSiparis, "Sipariş Kalem Listesi")
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

#End Region

#Region "Teklif Getir "

    ''' <summary>
    ''' Public, so it can be called outside the tab change. It loads GridControl4 with this card's
    ''' offers and their lines. The permission gating matches SiparisGetir: view is required, and
    ''' without edit it returns early.
    ''' </summary>
    Public Sub TeklifGetir()
        Try
            If Not Yetki.Teklif(Yetki.Teklif.Bakabilir, True) Then Return
            If Yetki.Teklif(Yetki.Teklif.Duzeltebilir, False) Then
                If Yetki.Teklif(Yetki.Teklif.FiyatGorebilir, False) Then
                    colTEKHARFIYAT.Visible = True
                    colTEKHARFIYAT.OptionsColumn.ShowInCustomizationForm = True
                    colTEKHARTUTAR.Visible = True
                    colTEKHARTUTAR.OptionsColumn.ShowInCustomizationForm = True
                    colTEKHARKDVTUTAR.Visible = True
                    colTEKHARKDVTUTAR.OptionsColumn.ShowInCustomizationForm = True
                Else
                    colTEKHARFIYAT.Visible = False
                    colTEKHARFIYAT.OptionsColumn.ShowInCustomizationForm = False
                    colTEKHARTUTAR.Visible = False
                    colTEKHARTUTAR.OptionsColumn.ShowInCustomizationForm = False
                    colTEKHARKDVTUTAR.Visible = False
                    colTEKHARKDVTUTAR.OptionsColumn.ShowInCustomizationForm = False
                End If
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim cmd = New SqlClient.SqlCommand
                cmd.Connection = Baglan
                ' Config(0) picks the source tables. MdlTeklif is checked first, so it wins when
                ' both flags are set. If neither flag is set, CommandText stays empty and Fill
                ' throws, which the catch reports.
                If Islemler.Config(0).MdlTeklif = True Then
                    ' The LEFT JOIN keeps offers that have no lines, with their line columns null.
                    ' TEKFISTESLIMATTURU is looked up from TTANTESLIMAT by the delivery method id.
                    cmd.CommandText = "SELECT TEKFISTESLIMATTURU=(SELECT TESLIMATACIKLAMA FROM " & Islemler.SirketName & "..TTANTESLIMAT WHERE TESLIMID=T1.TEKFISTESLIMATSEKLI),* FROM TTEKFIS T1
                            LEFT JOIN TTEKHAR T2 ON(T1.TEKFISID=T2.TEKHARTEKFISID)
                            WHERE T1.TEKFISCARKOD=@CARKOD ORDER BY TEKFISTAR "
                ElseIf Islemler.Config(0).MdlObredexTeklif = True Then
                    ' This source supplies TEKHARMIKTAR = 1, TEKHARSTKBRM = 'Adet' and
                    ' TEKHARKDVTUTAR = 0 as constants. It also aliases TEKFISEVRNO to
                    ' TEKFISEVRAKNO, so the grid receives the same column names it gets from the
                    ' first source.
                    cmd.CommandText = "SELECT TEKFISTESLIMATTURU=(SELECT TESLIMATACIKLAMA FROM " & Islemler.SirketName & "..TTANTESLIMAT WHERE TESLIMID=T1.TEKFISTESLIMATSEKLI),T1.TEKFISEVRNO AS TEKFISEVRAKNO,
                                    TEKHARMIKTAR=1,TEKHARSTKBRM='Adet',TEKHARKDVTUTAR=0,* FROM " & Islemler.SirketName & "..TMACTEKFIS T1
                                    LEFT JOIN TMACTEKHAR T2 ON(T1.TEKFISID=T2.TEKHARTEKFISID)
                                     WHERE T1.TEKFISCARKOD=@CARKOD ORDER BY TEKFISTAR "
                End If
                cmd.Parameters.AddWithValue("@CARKOD", txtsatkod.Text.Trim)

                Dim da = New SqlClient.SqlDataAdapter(cmd)
                Dim dt = New DataTable
                da.Fill(dt)
                GridControl4.DataSource = dt
                If Baglan.State = ConnectionState.Open Then Baglan.Close()

            Else
                Return
            End If


        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

#End Region

#Region "Aktivite "

    ''' <summary>
    ''' Opens an empty activity form for this card. modul is converted with CInt and passed as the
    ''' module number. The activity grid is not refreshed afterwards; use the refresh button for
    ''' that.
    ''' </summary>
    Private Sub btnAktiviteYeni_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAktiviteYeni.ItemClick
        Try
            Dim frm As New ObredexCrmForms.FrmAktivite(0, txtsatkod.Text.Trim, CInt(modul))
            frm.Yeni_teklifduz_activite()
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnAktiviteDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAktiviteDisaVer.ItemClick
        Try
            Dim frm As New ObredexForms.FrmExport(GridViewAktivite, "Aktivite Listesi")
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the activity grid on demand, because opening or editing an activity does not refresh
    ''' it.
    ''' </summary>
    Private Sub btnAktiviteYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAktiviteYenile.ItemClick
        Try
            AktiviteGetir()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

#End Region

#Region "NEW"
    ''' <summary>
    ''' The add permission checked depends on modul. Cari needs Ekleyebilir and POTANSIYEL needs
    ''' NitelikliEkleyebilir. Any other modul value skips the check.
    ''' </summary>
    Private Sub btnYeni_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeni.ItemClick
        Try
            If modul = Enums.Moduller.Cari Then
                If Not Yetki.Cari(Yetki.Cari.Ekleyebilir, True) Then Return
            ElseIf modul = [Enums].Moduller.POTANSIYEL Then
                If Not Yetki.Cari(Yetki.Cari.NitelikliEkleyebilir, True) Then Return
            End If

            ' When Bekle is True, the user must confirm. Any answer other than OK cancels without
            ' clearing the card.
            If Bekle = True Then
                If Msg.Sor(Msg.AskNew, True) = DialogResult.OK Then
                Else
                    Return
                End If
            End If
            Yeni_carkart()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region

#Region "Eski"
    ''' <summary>
    ''' Opens the list that matches modul, then loads the chosen card. Cari uses FrmListCarKart and
    ''' its CarKod field. POTANSIYEL uses FrmListPotKart filtered by _PotType and its SatKod field.
    ''' Other modul values do nothing.
    ''' </summary>
    Private Sub btnList_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnList.ItemClick
        Try
            If modul = Enums.Moduller.Cari Then
                If Not Yetki.Cari(Yetki.Cari.Bakabilir, True) Then Return
                Dim FrmList As New FrmListCarKart(True)
                If FrmList.ShowDialog = DialogResult.OK Then
                    ' The confirmation comes only after a card has been picked, so a cancelled
                    ' list never shows the prompt.
                    If Bekle = True Then
                        If Msg.Sor(Msg.AskAdd, True) = DialogResult.OK Then
                        Else
                            Return
                        End If
                    End If
                    Eski_carkart(FrmList.Result(0).CarKod)
                End If

            End If
            If modul = [Enums].Moduller.POTANSIYEL Then
                If Not Yetki.Cari(Yetki.Cari.NitelikliBakabilir, True) Then Return
                Dim FrmList As New FrmListPotKart(_PotType, True)
                If FrmList.ShowDialog = DialogResult.OK Then
                    If Bekle = True Then
                        If Msg.Sor(Msg.AskAdd, True) = DialogResult.OK Then
                        Else
                            Return
                        End If
                    End If
                    Eski_carkart(FrmList.Result(0).SatKod)
                End If
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region
#Region "Nitelikli Hale Getir  "

    ''' <summary>
    ''' Turns the current potential card into a Cari card. First it counts CARKART rows whose
    ''' CAROZELKARTNO equals the current code, to tell whether the card was converted before.
    ''' </summary>
    Public Sub btnNitelikliHaleGetir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNitelikliHaleGetir.ItemClick

        Try
            If Not Yetki.Cari(Yetki.Cari.Ekleyebilir, True) Then Return
            Dim KOD = txtsatkod.Text.Trim
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd = New SqlClient.SqlCommand
            cmd.Connection = Baglan
            cmd.CommandText = "SELECT COUNT(*) FROM " & Islemler.SirketName & "..CARKART WITH(NOLOCK)  WHERE CAROZELKARTNO=@KOD"
            cmd.Parameters.AddWithValue("@KOD", KOD)
            ' ExecuteScalar returns an Object, and the COUNT result is converted to Integer on
            ' assignment.
            Dim Varmi As Integer = cmd.ExecuteScalar
            If Varmi = 0 Then
                ' Reuses the same command, so @KOD is still bound. A SATKART row with a non-empty
                ' SATOZELKARTNO means the card was converted before but its CARKART row no longer
                ' exists.
                cmd.CommandText = "select COUNT(*) from " & Islemler.SirketName & "..SATKART WITH(NOLOCK)  WHERE SATKOD=@KOD AND SATOZELKARTNO!=''"
                Dim VarSilinmis As Integer = cmd.ExecuteScalar
                If VarSilinmis > 0 Then
                    If Msg.Sor("Nitelikli Kart Silinmiş ..." & vbNewLine & "Tekrar Nitelikli Hale Getirmek İster Misiniz ?", False) = DialogResult.OK Then
                        ' Converts only when txtdurum does not show one of the three "new card"
                        ' states, so a card that has not been saved is never converted. In those
                        ' states, nothing happens.
                        If txtdurum.Text <> "Yeni Cari Kartı" And txtdurum.Text <> "Yeni Potansiyel Müşteri Adayı" And txtdurum.Text <> "Yeni Potansiyel Tedarikçi Adayı" Then
                            modul = Enums.Moduller.Cari
                            txtdurum.Text = "Yeni Cari Kartı"
                            Text = "Cari Kartı"

                            ' KOD was captured before txtsatkod is cleared on the next line, so
                            ' PotansiyelToNitelikli still receives the original code.
                            PotansiyelToNitelikli(KOD)
                            txtsatkod.Text = ""

                        End If
                    End If
                Else
                    ' No previous conversion exists, so the same conversion steps run without
                    ' asking.
                    If txtdurum.Text <> "Yeni Cari Kartı" And txtdurum.Text <> "Yeni Potansiyel Müşteri Adayı" And txtdurum.Text <> "Yeni Potansiyel Tedarikçi Adayı" Then
                        modul = Enums.Moduller.Cari
                        txtdurum.Text = "Yeni Cari Kartı"
                        Text = "Cari Kartı"

                        PotansiyelToNitelikli(KOD)
                        txtsatkod.Text = ""

                    End If

                End If
            Else
                If Msg.Sor("Kart Daha Önce Nitelikli Hale Getirilmiştir ..." & vbNewLine & "Nitelikli Kart Açılsın Mı ? ", False) = DialogResult.OK Then

                    modul = Enums.Moduller.Cari

                    ' Opens the existing Cari card by the code in txtOzelKartNo, not by KOD, after
                    ' switching modul to Cari.
                    Eski_carkart(txtOzelKartNo.Text.Trim)
                Else
                    Return

                End If

            End If
        Catch ex As Exception
            Msg.Hata(ex)
        Finally
            ' The Finally block closes the connection on every exit path, including the early
            ' Return above and any exception.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        End Try
    End Sub


#End Region
End Class
