' Handles the customer or potential-customer card form: deleting the card, showing or hiding
' payment-day fields, opening related forms, confirming close, exporting technical notes and
' building the account statement grid. The field modul picks both the permission and the table
' (CARKART or SATKART) each action uses. The card code in txtsatkod is the key every database call
' and child form works on. Each database handler closes the shared connection Baglan if it is
' open, reopens it, and closes it again when done. Deletion runs in one transaction, with
' lock-table calls around the actual delete.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums
Imports ObredexForms
Imports ObredexMuhasebeForms

Partial Public Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Checks the delete permission for the current module, then asks for confirmation twice.
    ''' Deletion goes ahead only if the user answers OK to the delete question and then declines the
    ''' follow-up question about aborting. Any other combination of answers returns without touching
    ''' the database.
    ''' </summary>
    Private Sub btnSil_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSil.ItemClick
        Try
            If modul = Moduller.Cari Then
                If Yetki.Cari(Obredex.Yetki.Cari.Cari_Silme, True) = False Then
                    Exit Sub
                End If
            ElseIf modul = Moduller.Potansiyel Then
                If Yetki.Cari(Obredex.Yetki.Cari.Potansiyel_Musteri_Silme, True) = False Then
                    Exit Sub
                End If
            End If


            If msg.Sor(msg.AskDelete, True) = DialogResult.OK Then
                If msg.Sor("İşlemi Kesmek İster Misiniz ...", True) = DialogResult.OK Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ' The card's level comes from txtsatkod's level field, and an empty value counts as 0.
            ' If that level is below the user's KulSevNo, deletion is refused. For example, a card
            ' at level 2 and a user at level 3 gives 2 < 3, so the level message is shown.
            ' Non-numeric text makes CInt throw, which the outer Catch reports.
            If CInt(If(txtsatsevno.Text.Trim = "", "0", txtsatsevno.Text.Trim)) < Islemler.KulSevNo Then
                msg.Mesaj(msg.Seviye, True)
                Exit Sub
            End If

            ' Closing before opening means the transaction starts on a freshly opened connection
            ' even if an earlier handler left it open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim com As New SqlClient.SqlCommand
            com.Connection = Baglan
            ' Once com.Transaction is set, every command run through com takes part in this
            ' transaction, including those issued by the Genel and manager objects that receive
            ' com.
            Dim tran As SqlClient.SqlTransaction = Baglan.BeginTransaction
            com.Transaction = tran
            Dim dr As SqlClient.SqlDataReader
            Try
                Dim carkod As String = txtsatkod.Text.Trim

                If modul = Moduller.Cari Then
                    com.CommandText = "select TOP 1 CARKOD FROM " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE CARKOD=@KOD"
                ElseIf modul = Moduller.Potansiyel Then
                    com.CommandText = "select TOP 1 SATKOD FROM " & Islemler.SirketName & "..SATKART WITH(NOLOCK) WHERE SATKOD=@KOD"
                End If
                com.Parameters.AddWithValue("@KOD", carkod)

                dr = com.ExecuteReader

                ' The reader has to be closed before com can run another command on this
                ' connection. When no row matches, nothing has been changed yet, so rolling back
                ' and leaving is enough.
                If dr.Read = True Then
                    dr.Close()
                Else
                    dr.Close()
                    tran.Rollback()
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    If modul = Moduller.Cari Then
                        msg.Mesaj("Müşteri Kartı Bulunamadı ...", True)
                    ElseIf modul = Moduller.Potansiyel Then
                        msg.Mesaj("Potansiyel Müşteri Kartı Bulunamadı ...", True)
                    End If

                    Exit Sub
                End If
                ' Clears @KOD so the commands that later reuse com start with no leftover
                ' parameters.
                com.Parameters.Clear()

                If modul = Moduller.Cari Then
                    ' GetLockTable runs before the delete and SetLockTable after it, both through
                    ' the same transactional command. The commit therefore covers the lock calls
                    ' together with the delete.
                    Dim gen As New Obredex.Data.Eta.Genel(com)
                    gen.GetLockTable(Moduller.Cari)

                    Dim managecarikart = New Obredex.Data.Eta.Manage.ManageCari(com, Islemler.MasterName, Islemler.KulKod)

                    ' When DeleteCari returns False, the transaction is rolled back and the method
                    ' returns without showing a message. The inner Catch only reports a failure of
                    ' that rollback itself.
                    If Not managecarikart.DeleteCari(txtsatkod.Text.Trim, True) Then
                        Try
                            tran.Rollback()
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            Exit Sub

                        Catch ex As Exception
                            Try
                                msg.Hata(ex)
                            Catch ex2 As Exception

                            End Try
                        End Try
                    End If

                    gen.SetLockTable(Moduller.Cari)
                    ' The commit happens only after SetLockTable has succeeded. After that the
                    ' form is reset and the deleted message is shown.
                    tran.Commit()

                    Yeni_carkart()
                    msg.Mesaj(msg.Deleted, False)
                    txtsatkod.Focus()

                ElseIf modul = Moduller.Potansiyel Then
                    Dim gen As New Obredex.Data.Eta.Genel(com)
                    gen.GetLockTable(Moduller.Potansiyel)

                    ' The return value of DeletePotansiyel is not checked. Only an exception from
                    ' it stops the commit, by sending control to the Catch below, which rolls
                    ' back.
                    Dim managesatinalma = New Obredex.Data.TTech.Manage.ManegeSatinalma(com, Islemler.MasterName, Islemler.KulKod, Nothing)
                    managesatinalma.DeletePotansiyel(txtsatkod.Text.Trim)

                    gen.SetLockTable(Moduller.Potansiyel)
                    tran.Commit()

                    Yeni_carkart()
                    msg.Mesaj(msg.Deleted, False)
                    txtsatkod.Focus()
                End If
                If Baglan.State = ConnectionState.Open Then Baglan.Close()

            Catch ex As Exception
                dr.Close()

                ' Rollback is wrapped in its own Try because it throws once the transaction has
                ' already ended, for example when an exception follows the commit. In that case
                ' the connection is closed and the original error is still reported.
                Try
                    tran.Rollback()
                Catch ex2 As Exception
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                End Try
                msg.Hata(ex)
            End Try


        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtodemesekli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtodemesekli.SelectedIndexChanged
        Try
            ' For the payment types "Nakit" and "Kredi Kartı" the payment-days editor and its
            ' label are hidden. Any other text shows them.
            If txtodemesekli.Text.Trim = "Nakit" Or txtodemesekli.Text.Trim = "Kredi Kartı" Then
                txtodemegun.Visible = False
                LabelControl9.Visible = False
            Else
                txtodemegun.Visible = True
                LabelControl9.Visible = True
            End If

        Catch ex As Exception
            msg.Hata(ex)
        End Try
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs)
        Try
            ' Opens the activity form modally, passing 0, the current card code and the module as
            ' an integer. Yeni_teklifduz_activite is called before the form is shown.
            Dim activite = New ObredexCrmForms.FrmAktivite(0, txtsatkod.Text.Trim, CInt(modul))
            activite.Yeni_teklifduz_activite()
            activite.ShowDialog()

        Catch ex As Exception
            msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl5_DoubleClick(sender As Object, e As EventArgs) Handles GridControl5.DoubleClick
        Try
            ' Negative row handles are skipped. The TOPLAM row built in HesapDokumuGetir is also
            ' skipped, because its CARHARREFNO is 0 and has no slip behind it. Real rows have a
            ' null SATIRTIPI, which turns into an empty string here and passes the check.
            If GridViewHesapDokumu.FocusedRowHandle >= 0 Then
                If GridViewHesapDokumu.GetFocusedRowCellValue("SATIRTIPI").ToString = "TOPLAM" Then Exit Sub
                If Yetki.Cari(Obredex.Yetki.Cari.Cari_Islem_Kartina_Girme, True) = False Then
                    Exit Sub
                End If

                Dim Frm As New FrmCarFis
                Frm.EskiCariFis(CInt(GridViewHesapDokumu.GetFocusedRowCellValue("CARHARREFNO").ToString.Trim))
                Frm.ShowDialog()
            End If

        Catch ex As Exception
            msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtcargrup_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtcargrup.ButtonClick
        Try
            Dim grup = New ObredexForms.FrmListCarGrup
            If grup.ShowDialog = DialogResult.OK Then
                ' Only the first selected group's code is taken from the picker's result.
                txtcargrup.Text = grup.Result(0).GrpKod.ToString
            End If

        Catch ex As Exception
            msg.Hata(ex)
        End Try
    End Sub

    Private Sub frm_carkart_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The close question is asked only while Bekle is True. OK lets the form close and any
            ' other answer cancels the close.
            If Bekle = True Then
                If msg.Sor(msg.AskCloseSave, True) = DialogResult.OK Then
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
            Else
                e.Cancel = False
            End If

        Catch ex As Exception
            msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnCariEkstre_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnCariEkstre.ItemClick
        Try
            If Yetki.Cari(Obredex.Yetki.Cari.Cari_Hesap_Dokumu, True) = False Then
                Exit Sub
            End If

            ' Opens the statement report non-modally for the card code. Unlike the other handlers,
            ' the code is passed untrimmed.
            Dim rpr As New FrmRprCarEkstre
            rpr.Yeni()
            rpr.TekCariGetir(txtsatkod.Text)
            rpr.Show()

        Catch ex As Exception
            msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The same handler serves two editors, so the editor is taken from sender and is both the
    ''' source and the target of the account code. Button 0 picks a code from the accounting list,
    ''' and button 1 opens the matching account card.
    ''' </summary>
    Private Sub txtmuhkodu_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtekchar1.ButtonClick, txtmuhkodu.ButtonClick
        Try
            If e.Button.Index = 0 Then
                Dim sec = New FrmListMuhasebe(True)
                If sec.ShowDialog = DialogResult.OK Then
                    TryCast(sender, ButtonEdit).Text = sec.Result(0).HesKod
                End If

            ElseIf e.Button.Index = 1 Then
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()

                Dim com As New SqlClient.SqlCommand
                com.Connection = Baglan
                ' The count is taken for the text in the clicked editor. 0 opens a new card
                ' prefilled with the editor text (or the customer code) and the title. 1 opens the
                ' account in the editor. More than 1 shows the list filtered by the editor text.
                com.CommandText = "SELECT COUNT(*) FROM MUHHESAP WHERE MUHKOD =@MUHKOD"
                com.Parameters.AddWithValue("@MUHKOD", TryCast(sender, ButtonEdit).Text.Trim)
                Dim say As Integer = CInt(com.ExecuteScalar)

                If say = 0 Then
                    Dim MHes = New FrmMuhasebeKarti

                    MHes.YeniMuhasebeHesap()
                    ' The new account code falls back to the customer code when the editor is
                    ' empty, and the account title is taken from the customer title.
                    MHes.txtmuhkod.Text = If(TryCast(sender, ButtonEdit).Text <> "", TryCast(sender, ButtonEdit).Text, txtsatkod.Text.Trim)
                    MHes.txtmuhadi1.Text = txtsatunvan.Text.Trim

                    MHes.Show()
                ElseIf say = 1 Then
                    Dim MHes = New FrmMuhasebeKarti

                    MHes.Eski_Hesap(TryCast(sender, ButtonEdit).Text.Trim)
                    MHes.Show()
                ElseIf say > 1 Then
                    Dim sec = New FrmListMuhasebe(True)
                    sec.txtkod.Text = TryCast(sender, ButtonEdit).Text.Trim
                    sec.ShowDialog()
                End If

                If Baglan.State = ConnectionState.Open Then Baglan.Close()
            End If

        Catch ex As Exception
            msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem24_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem24.ItemClick
        Try
            Dim tekexp = New Obredex.Editors.Exports
            ' This handler and the next two export the technical notes grid under the same title.
            ' They differ only in output: Xlsx, Docx or PDF.
            tekexp.Excel(GridViewTeknikNot, "Müşteri Teknik Notları", Obredex.Editors.Exports.ExcelFormat.Xlsx)

        Catch ex As Exception
            msg.Hata(ex)
        End Try
    End Sub
    Private Sub BarButtonItem25_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem25.ItemClick
        Try
            Dim tekexp = New Obredex.Editors.Exports
            tekexp.Word(GridViewTeknikNot, "Müşteri Teknik Notları", Obredex.Editors.Exports.WordFormat.Docx)

        Catch ex As Exception
            msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem26_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem26.ItemClick
        Try
            Dim tekexp = New Obredex.Editors.Exports
            tekexp.Pdf(GridViewTeknikNot, "Müşteri Teknik Notları")

        Catch ex As Exception
            msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the statement for the card in txtsatkod, then fills the header totals from the card
    ''' record. The permission check passes False, and the method returns early when permission is
    ''' missing.
    ''' </summary>
    Public Sub HesapDokumuGetir()
        If Yetki.Cari(Obredex.Yetki.Cari.Cari_Hesap_Dokumu, False) = False Then
            Exit Sub
        End If


        ' Both lookups are bound to enum tables whose columns are named ID and NAME.
        secmodul.DataSource = con.EnumToDatatable(GetType(Moduller))
        secmodul.ValueMember = "ID"
        secmodul.DisplayMember = "NAME"

        secGCFlagMuh.DataSource = con.EnumToDatatable(GetType(Obredex.Enums.Eta.GcflagMuh))
        secGCFlagMuh.ValueMember = "ID"
        secGCFlagMuh.DisplayMember = "NAME"

        If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Baglan.Open()

        Dim com As New SqlClient.SqlCommand
        com.Connection = Baglan

        Dim SifreKisitlama As String = Kisit.ModulKontrol(Obredex.Enums.Moduller.Cari, 2)
        Dim CarKod As String = txtsatkod.Text.Trim
        ' A row with CARHARGCFLAG 1 puts its amount in BORC, a row with 2 puts it in ALACAK, and
        ' any other flag adds 0 to both. Currency amounts are split the same way, with null read
        ' as 0. FATFISREFNO is 0 when no invoice slip points to the movement. The ORDER BY fixes
        ' the sequence in which the running balance accumulates.
        com.CommandText = "SELECT CARHARTAR,CARHARREFNO,CARHARVADETAR,CARHARISTIPKOD,CARHAREVRAKNO,CARHARACIKLAMA,CARHARACIKLAMA1,CARHARACIKLAMA2," & vbLf &
                        "                        CARHARACIKLAMA3,CARHARKAYNAK,CARHARSIRANO,CARHARGCFLAG,CAST(CARHARIADEFLAG as bit) CARHARIADEFLAGBIT,CARHARKDVTUTAR," & vbLf &
                        "                        CASE WHEN CARHARGCFLAG=1 THEN CARHARTUTAR ELSE 0 END AS BORC," & vbLf &
                        "                        CASE WHEN CARHARGCFLAG=2 THEN CARHARTUTAR ELSE 0 END AS ALACAK," & vbLf &
                        "                        CARHARDOVKOD,CARHARDOVTUR,ISNULL(CARHARDOVKUR,0) AS CARHARDOVKUR,ISNULL(CARHARDOVTUTAR,0) AS CARHARDOVTUTAR," & vbLf &
                        "                        CASE WHEN CARHARGCFLAG=1 THEN ISNULL(CARHARDOVTUTAR,0) ELSE 0 END AS DOVBORCTUTAR," & vbLf &
                        "                        CASE WHEN CARHARGCFLAG=2 THEN ISNULL(CARHARDOVTUTAR,0) ELSE 0 END AS DOVALACAKTUTAR," & vbLf &
                        "                        ISNULL((SELECT FATFISREFNO FROM " & Islemler.SirketName & "..FATFIS WHERE FATFISCARREFNO=CARHARREFNO),0) FATFISREFNO" & vbLf &
                        "                        FROM " & Islemler.SirketName & "..CARHAR WITH(NOLOCK)" & vbLf &
                        "                        WHERE CARHARCARKOD=@CARKOD" & vbLf &
                        "                        ORDER BY CARHARTAR,CARHARKAYONC,CARHARREFNO,CARHARSIRANO"
        com.Parameters.Add("@CARKOD", SqlDbType.VarChar, 40).Value = CarKod
        Dim da As New SqlClient.SqlDataAdapter(com)
        Dim dt As New DataTable
        da.Fill(dt)

        ' These columns are added after the fill, so they exist only in memory. SATIRTIPI stays
        ' null for every fetched row and is set only on the total row.
        dt.Columns.Add("BAKIYE", GetType(Decimal))
        dt.Columns.Add("DOVBAKIYE", GetType(Decimal))
        dt.Columns.Add("SATIRTIPI", GetType(String))

        Dim bakiye As Decimal = 0
        Dim dovBakiye As Decimal = 0
        Dim toplamborc As Decimal = 0
        Dim toplamalacak As Decimal = 0

        Dim bakiyedovborc As Decimal = 0
        Dim bakiyedovalacak As Decimal = 0
        Dim toplamdovborc As Decimal = 0
        Dim toplamdovalacak As Decimal = 0

        For Each drw As DataRow In dt.Rows
            ' Null checks keep the sums going even though the query already turns most nulls into
            ' 0.
            Dim borc As Decimal = If(drw.IsNull("BORC"), 0, System.Convert.ToDecimal(drw("BORC")))
            Dim alacak As Decimal = If(drw.IsNull("ALACAK"), 0, System.Convert.ToDecimal(drw("ALACAK")))
            Dim dovborc As Decimal = If(drw.IsNull("DOVBORCTUTAR"), 0, System.Convert.ToDecimal(drw("DOVBORCTUTAR")))
            Dim dovalacak As Decimal = If(drw.IsNull("DOVALACAKTUTAR"), 0, System.Convert.ToDecimal(drw("DOVALACAKTUTAR")))

            toplamborc += borc
            toplamalacak += alacak

            toplamdovborc += dovborc
            toplamdovalacak += dovalacak

            ' This is the running balance: cumulative debit minus credit. For debit 100, credit
            ' 30, then debit 50, the rows show 100, 70, 120. dovBakiye holds the same running
            ' balance in currency amounts.
            bakiye += borc - alacak
            dovBakiye += dovborc - dovalacak

            drw("BAKIYE") = bakiye
            drw("DOVBAKIYE") = dovBakiye
        Next

        ' The total row is added only when at least one movement was found. For debits 100 and 50
        ' and a credit of 30, it shows BORC 150, ALACAK 30 and BAKIYE 120, the last running
        ' balance. The key columns are set to 0 so the double-click handler and the grid never
        ' meet nulls there.
        If dt.Rows.Count > 0 Then
            Dim drw As DataRow = dt.NewRow
            drw("SATIRTIPI") = "TOPLAM"
            drw("CARHARREFNO") = 0
            drw("CARHARKAYNAK") = 0
            drw("FATFISREFNO") = 0

            drw("BORC") = toplamborc
            drw("ALACAK") = toplamalacak
            drw("BAKIYE") = bakiye

            drw("DOVBORCTUTAR") = toplamdovborc
            drw("DOVALACAKTUTAR") = toplamdovalacak
            drw("DOVBAKIYE") = dovBakiye
            dt.Rows.Add(drw)
        End If
        GridControl5.DataSource = dt

        ' Reuses com, so @CARKOD is still bound. The header totals come from the card's stored
        ' columns rather than from the sums calculated above.
        com.CommandText = "select * FROM " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE CARKOD=@CARKOD"

        Dim dr As SqlClient.SqlDataReader
        dr = com.ExecuteReader
        ' If no card row is found, the header text boxes keep their previous values.
        If dr.Read = True Then
            txtborc.Text = CDec(dr("CARBORCTOP")).ToString("n2")
            txtalacak.Text = CDec(dr("CARALACAKTOP")).ToString("n2")
            txtbakiye.Text = CDec(dr("CARBAKIYE")).ToString("n2")
            dr.Close()
        Else
            dr.Close()
        End If
        If Baglan.State = ConnectionState.Open Then Baglan.Close()
    End Sub

End Class
