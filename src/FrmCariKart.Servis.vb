' Manages the account card's service tab and a set of handlers for the card's other tabs:
' permission-checked export, print and new-record buttons, F5 refresh keys, date display
' formatting, and row and balance colouring. ServisGetir loads the service records for the card's
' account code (txtsatkod) into GridControl9, then fills the lookup editors and the custom-code
' column captions over the shared Baglan connection, which it opens and closes itself.
' Double-clicking the service grid, or pressing the edit button, which forwards to the same
' handler, opens the focused record by its SERID. The new-service and offer buttons open new forms
' that receive the same account code. Most handlers pass exceptions to Msg.Hata, while the display
' and styling handlers discard them.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports ObredexCommon
Imports ObredexCommon.mdlSatis
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.UserListHarPar

Partial Public Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Only the permissions of enabled modules are checked. When both module flags are set, both
    ''' checks must pass. When neither is set, the export dialog opens with no check.
    ''' </summary>
    Private Sub btnTeklifDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTeklifDisaVer.ItemClick
        Try
            If Islemler.Config(0).MdlTeklif Then
                If Not Yetki.Teklif(Yetki.Teklif.ExcelAktar, True) Then Exit Sub
            End If

            If Islemler.Config(0).MdlObredexTeklif Then
                If Not Yetki.ObredexTeklif(Yetki.ObredexTeklif.ExcelAktar, True) Then Exit Sub
            End If

            ' The export dialog is modal and is given the offer grid view and a title for the
            ' exported list.
            Dim _frm = New ObredexForms.FrmExport(GridViewTeklif, "Teklif Kalem Listesi")
            _frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnYazdir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYazdir.ItemClick
        Try
            ' A card is treated as unsaved when txtdurum shows one of these three "new" captions,
            ' and printing is refused. The captions are compared as exact trimmed strings, so they
            ' must match the text written into txtdurum.
            If txtdurum.Text.Trim = "Yeni Cari Kartı" Or txtdurum.Text.Trim = "Yeni Potansiyel Müşteri Adayı" Or txtdurum.Text.Trim = "Yeni Potansiyel Tedarikçi Adayı" Then
                Msg.Mesaj("Kayıt Edilmemiş Cari Kartını Yazdıramazsınız ...", True)
            Else
                ' A saved card prints only when its state text matches the form's modul: a regular
                ' card under Cariler, or a prospect under Potansiyel_Cariler. Any other
                ' combination ends without a message. The design list form is keyed by the design
                ' module and the account code.
                If txtdurum.Text.Trim() = "Eski Cari Kartı" And modul = Moduller.Cariler Then
                    Dim _frm As ObredexForms.FrmListDizaynTip = New ObredexForms.FrmListDizaynTip(Obredex.Enums.Design.Moduller.Cari_Kartları, txtsatkod.Text.Trim, "", "")
                    _frm.ShowDialog()
                ElseIf (txtdurum.Text.Trim = "Eski Potansiyel Müşteri Adayı" Or txtdurum.Text.Trim = "Eski Potansiyel Tedarikçi Adayı") And modul = Moduller.Potansiyel_Cariler Then
                    Dim _frm As ObredexForms.FrmListDizaynTip = New ObredexForms.FrmListDizaynTip(Obredex.Enums.Design.Moduller.Potansiyel_Cari_Kartları, txtsatkod.Text.Trim, "", "")
                    _frm.ShowDialog()
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

#Region "Servis"

    Public Sub ServisGetir()
        Try
            ' Without list permission the method returns before the grid or the lookups are
            ' touched.
            If Not Yetki.Servis(Yetki.Servis.Liste, False) Then Exit Sub

            ' Closing and then reopening ensures the shared connection is freshly open, even if an
            ' earlier caller left it open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim _cmd As New SqlClient.SqlCommand
            _cmd.Connection = Baglan
            ' For each service row, SONDURUM is the SERAKTDURUM of its latest activity. Activities
            ' are ordered by date and then by id, both descending, so a tie on date is settled by
            ' the highest id. A service with no activity gets 0. The two flags are cast to bit so
            ' they bind as Boolean values. The database name is concatenated in, while the account
            ' code is passed as a parameter.
            _cmd.CommandText = "select
            ISNULL((SELECT TOP 1 SERAKTDURUM FROM " & Islemler.SirketName & "..TSERVISAKT F WHERE SERAKTSERID=SERID ORDER BY F.SERAKTTARIH DESC,F.SERAKTID DESC),0) AS SONDURUM
            ,*
            ,cast(SERFLAG as bit) SERFLAG2
            ,cast(SERGARANTIFLAG as bit) SERGARANTIFLAG2
            from " & Islemler.SirketName & "..TSERVIS where SERCARKOD=@SERCARKOD"
            _cmd.Parameters.AddWithValue("@SERCARKOD", txtsatkod.Text.Trim)

            Dim _da = New SqlDataAdapter(_cmd)
            Dim _dt = New DataTable
            _da.Fill(_dt)
            GridControl9.DataSource = _dt


            ' The same command object is reused and keeps its @SERCARKOD parameter. _da wraps
            ' _cmd, so each later Fill on _da runs whatever CommandText is current at that moment.
            _cmd.CommandText = "Select KULKOD,KULADI FROM " & Islemler.MasterName & "..TKULDETAY"
            Dim _da1 = New SqlClient.SqlDataAdapter(_cmd)
            Dim _dt1 = New DataTable
            _da.Fill(_dt1)

            ' The temsilci lookup maps user codes to names read from the master database.
            temsilci.DataSource = _dt1
            temsilci.ValueMember = "KULKOD"
            temsilci.DisplayMember = "KULADI"


            _cmd.CommandText = "SELECT SERTIPID,SERTIPACIKLAMA FROM " & Islemler.SirketName & "..TSERVISTANTIP"
            Dim _dt2 = New DataTable
            _da.Fill(_dt2)

            kategori.DataSource = _dt2
            kategori.ValueMember = "SERTIPID"
            kategori.DisplayMember = "SERTIPACIKLAMA"


            ' The service-state lookup comes from the ServiceStates enum, not from the database.
            ' The table it returns supplies the ID and NAME columns bound below.
            Dim dtServiceState = New DataTable
            dtServiceState = (New Convert).EnumToDatatable(GetType(ServiceStates))

            secDurum.DataSource = dtServiceState
            secDurum.ValueMember = "ID"
            secDurum.DisplayMember = "NAME"

            ' One batch reads the captions of five custom codes from BASLIKTAN. When a row is
            ' missing, it falls back to the default texts 'Özel Kod 1' to 'Özel Kod 5'. The result
            ' is always a single row with columns OZ1 to OZ5.
            _cmd.CommandText = "DECLARE
                                @OZKOD1 VARCHAR(40),
                                @OZKOD2 VARCHAR(40),
                                @OZKOD3 VARCHAR(40),
                                @OZKOD4 VARCHAR(40),
                                @OZKOD5 VARCHAR(40)
                                SET @OZKOD1=  ISNULL((SELECT BASKOD FROM " & Islemler.SirketName & "..BASLIKTAN WHERE BASKONU=1 AND BASMODUL=124 AND BASITEMNO=1),'Özel Kod 1')
                                SET @OZKOD2=  ISNULL((SELECT BASKOD FROM " & Islemler.SirketName & "..BASLIKTAN WHERE BASKONU=1 AND BASMODUL=124 AND BASITEMNO=2),'Özel Kod 2')
                                SET @OZKOD3=  ISNULL((SELECT BASKOD FROM " & Islemler.SirketName & "..BASLIKTAN WHERE BASKONU=1 AND BASMODUL=124 AND BASITEMNO=3),'Özel Kod 3')
                                SET @OZKOD4=  ISNULL((SELECT BASKOD FROM " & Islemler.SirketName & "..BASLIKTAN WHERE BASKONU=1 AND BASMODUL=124 AND BASITEMNO=4),'Özel Kod 4')
                                SET @OZKOD5=  ISNULL((SELECT BASKOD FROM " & Islemler.SirketName & "..BASLIKTAN WHERE BASKONU=1 AND BASMODUL=124 AND BASITEMNO=5),'Özel Kod 5')
                                SELECT @OZKOD1 OZ1,@OZKOD2 OZ2,@OZKOD3 OZ3, @OZKOD4 OZ4,@OZKOD5 OZ5"
            Dim reader = _cmd.ExecuteReader
            ' The five captions are applied to their grid columns. The reader is closed on both
            ' paths before the connection is closed.
            If reader.Read Then
                GridColumn115.Caption = reader("OZ1").ToString.Trim
                GridColumn116.Caption = reader("OZ2").ToString.Trim
                GridColumn117.Caption = reader("OZ3").ToString.Trim
                GridColumn118.Caption = reader("OZ4").ToString.Trim
                GridColumn119.Caption = reader("OZ5").ToString.Trim
                reader.Close()
            Else

                reader.Close()
            End If
            ' Column filters are cleared so that every freshly loaded row is visible after a
            ' reload.
            GridViewServis.ClearColumnsFilter()
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Public Sub GetirBaslik()
        Try
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnServisYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnServisYenile.ItemClick
        Try
            ServisGetir()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The service form is put in new-record mode first, and only then receives the card's account
    ''' code. It is shown modally, and the grid is not reloaded afterwards.
    ''' </summary>
    Private Sub btnYeniServis_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniServis.ItemClick
        Try
            If Not Yetki.Servis(Yetki.Servis.YeniKayit, True) Then Exit Sub
            Dim _frm = New ObredexServicesForms.FrmService()
            _frm.Yeni()
            _frm.CariGetir(txtsatkod.Text.Trim)
            _frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Editing reuses the double-click handler and passes this bar item's arguments along. That
    ''' handler does not read its arguments.
    ''' </summary>
    Private Sub btnServisDuzenle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnServisDuzenle.ItemClick

        Try
            GridControl9_DoubleClick(sender, e)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnServisDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnServisDisaVer.ItemClick
        Try
            If Not Yetki.Servis(Yetki.Servis.ExcelAktar, False) Then Exit Sub
            Dim _frm = New ObredexForms.FrmExport(GridViewServis, "Servis Kalem Listesi")
            _frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A negative row handle means no data row is focused, for example a group row, so nothing
    ''' opens. SERID is turned into an Integer through its string form, so a non-numeric value
    ''' raises an exception that Msg.Hata reports.
    ''' </summary>
    Private Sub GridControl9_DoubleClick(sender As Object, e As EventArgs) Handles GridControl9.DoubleClick
        Try
            If Not Yetki.Servis(Yetki.Servis.DeğişiklikleriGörüntüleyebilsin, False) Then Exit Sub
            If GridViewServis.FocusedRowHandle < 0 Then Exit Sub
            Dim _Id As Integer = (GridViewServis.GetFocusedRowCellValue("SERID")).ToString.Trim
            Dim _FrmServis = New ObredexServicesForms.FrmService
            _FrmServis.Eski(_Id)
            _FrmServis.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A new offer is started in the offer box module. The account is passed as "Kayıtlı" under
    ''' Cariler, "Kayıtsız" under Potansiyel_Cariler, and with an empty flag otherwise.
    ''' </summary>
    Private Sub btnServisTeklifi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnServisTeklifi.ItemClick
        Try
            If Not Yetki.Servis(Yetki.Servis.TeklifEkle, False) Then Exit Sub
            Dim _FrmTeklif As New ObredexTeklif.FrmTeklif
            _FrmTeklif.Yeni(Moduller.TeklifKutusu)
            _FrmTeklif.CariGetir(txtsatkod.Text.Trim, If(modul = Moduller.Cariler, "Kayıtlı", If(modul = Moduller.Potansiyel_Cariler, "Kayıtsız", "")))
            _FrmTeklif.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    ''' <summary>
    ''' F5 on a tab's grid reloads that tab's data. The next five handlers follow the same pattern
    ''' for their own grids, and any other key is ignored.
    ''' </summary>
    Private Sub GridControl5_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl5.KeyDown
        Try
            If e.KeyCode = Keys.F5 Then
                HesapDokumuGetir()
                Exit Sub
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl6_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl6.KeyDown
        Try
            If e.KeyCode = Keys.F5 Then
                AktiviteGetir()
                Exit Sub
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl8_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl8.KeyDown
        Try
            If e.KeyCode = Keys.F5 Then
                SevkiyatGetir()
                Exit Sub
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl3_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl3.KeyDown
        Try
            If e.KeyCode = Keys.F5 Then
                SiparisGetir()
                Exit Sub
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl4_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl4.KeyDown
        Try
            If e.KeyCode = Keys.F5 Then
                TeklifGetir()
                Exit Sub
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl9_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl9.KeyDown
        Try
            If e.KeyCode = Keys.F5 Then
                ServisGetir()
                Exit Sub
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each time a different service row gains focus, its SERID is passed as a string to
    ''' UserListHarPar.Liste with 0 as the first argument. Negative handles are skipped, as in the
    ''' double-click handler.
    ''' </summary>
    Private Sub GridViewServis_FocusedRowObjectChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowObjectChangedEventArgs) Handles GridViewServis.FocusedRowObjectChanged
        Try
            If GridViewServis.FocusedRowHandle < 0 Then Exit Sub
            Dim _id As String = (GridViewServis.GetFocusedRowCellValue("SERID")).ToString.Trim
            UserListHarPar.Liste(0, _id)

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Every cell edit in the Tedarik grid sets Bekle to True. The RowDeleted handler below sets
    ''' the same flag.
    ''' </summary>
    Private Sub gridViewTedarik_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gridViewTedarik.CellValueChanged
        Try
            Bekle = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub gridViewTedarik_RowDeleted(sender As Object, e As DevExpress.Data.RowDeletedEventArgs) Handles gridViewTedarik.RowDeleted
        Try
            Bekle = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by two editors. When focus leaves either one, its text is passed through
    ''' con.OzelKarakterToString and written back. Both controls must be ButtonEdit controls,
    ''' because TryCast returns Nothing for any other type and the call then raises an exception.
    ''' </summary>
    Private Sub txtmuhkodu_Leave(sender As Object, e As EventArgs) Handles txtekchar1.Leave, txtmuhkodu.Leave
        Try
            TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Text = con.OzelKarakterToString(TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Text)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    ''' <summary>
    ''' A SIPHARKALMIKTAR cell turns green with white text when its remaining quantity is exactly
    ''' zero. The style is applied only while the order view has a focused data row. For example, a
    ''' remaining quantity of 0.5 is not 0, so that cell keeps its default look.
    ''' </summary>
    Private Sub GridViewSiparis_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewSiparis.RowCellStyle
        Try

            Try
                If e.Column.FieldName = "SIPHARKALMIKTAR" Then

                    If GridViewSiparis.FocusedRowHandle >= 0 Then

                        If e.CellValue IsNot Nothing Then
                            Dim value As Decimal = CInt(e.CellValue)
                            Dim kalan As Decimal = GridViewSiparis.GetRowCellValue(e.RowHandle, "SIPHARKALMIKTAR")

                            If kalan = 0 Then
                                Dim t As Integer = System.Convert.ToInt32(kalan)
                                If t = 0 Then
                                    e.Appearance.BackColor = Color.Green
                                    e.Appearance.ForeColor = Color.White
                                End If
                            End If

                        End If
                    End If
                End If
            Catch ex As Exception
                Msg.Hata(ex)
            End Try

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Shared by the sales-closing and purchase-closing buttons. The purchase button gives ftip 1,
    ''' and any other item gives 2.
    ''' </summary>
    Private Sub btnSatisSiparisiKapama_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSatisSiparisiKapama.ItemClick, btnAlisSiparisiKapama.ItemClick
        Try
            If Not Yetki.Siparis(Yetki.Siparis.BildirimKapama, True) Then Exit Sub
            Dim ftip As Integer = 0
            If e.Item.Name = btnAlisSiparisiKapama.Name Then
                ftip = 1
            Else
                ftip = 2
            End If
            Dim _frm = New ObredexOrderForms.FrmSipFisTipList(ftip, 2)
            If _frm.ShowDialog = DialogResult.OK Then

                ' The slip type number is taken from the first selected result. It opens a
                ' non-modal order form, so the account card stays usable.
                Dim ftpl As Integer = _frm.Result(0).FisTipNo
                Dim _frmA = New ObredexOrderForms.FrmSiparis()
                _frmA.Yeni(ftpl)
                _frmA.Show()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves five views. A date field that is null, DBNull or in the year 1900 shows
    ''' as blank, and any other date shows as its converted text. For example, 01.01.1900 shows as
    ''' empty.
    ''' </summary>
    Private Sub GridViewHesapDokumu_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridViewHesapDokumu.CustomColumnDisplayText, GridViewSevkiyat.CustomColumnDisplayText, GridViewSiparis.CustomColumnDisplayText, GridViewTeklif.CustomColumnDisplayText, GridViewServis.CustomColumnDisplayText
        Try

            If (e.Column.FieldName = "CARHARTAR") Then
                ' In the account statement view only, rows whose SATIRTIPI is "TOPLAM" show
                ' "Toplam" in the date column instead of a date.
                If ReferenceEquals(sender, GridViewHesapDokumu) Then
                    If (e.ListSourceRowIndex >= 0) Then
                        If GridViewHesapDokumu.GetListSourceRowCellValue(e.ListSourceRowIndex, "SATIRTIPI").ToString = "TOPLAM" Then
                            e.DisplayText = "Toplam"
                            Exit Sub
                        End If
                    End If
                End If
                ' If() evaluates lazily, so CDate is reached only for non-null values. A value
                ' that cannot be converted raises an exception, which the empty Catch below
                ' discards, and the default text then stays.
                e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf (e.Column.FieldName = "CARHARVADETAR") Then
                e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf (e.Column.FieldName = "IRSHARTAR") Then
                e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf (e.Column.FieldName = "SIPHARTAR") Then
                e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf (e.Column.FieldName = "TEKFISTAR") Then
                e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf (e.Column.FieldName = "SERTAR") Then
                e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Total rows in the account statement grid are drawn light green and bold. Only non-negative
    ''' handles, which are data rows, are checked.
    ''' </summary>
    Private Sub GridViewHesapDokumu_RowStyle(sender As Object, e As RowStyleEventArgs) Handles GridViewHesapDokumu.RowStyle
        Try
            If e.RowHandle >= 0 Then
                Dim category As String = ([GridViewHesapDokumu].GetRowCellValue(e.RowHandle, "SATIRTIPI")).ToString()
                If category = "TOPLAM" Then
                    e.Appearance.BackColor = Color.LightGreen
                    e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub XtraTabControl1_Click(sender As Object, e As EventArgs) Handles XtraTabControl1.Click
    End Sub

    ''' <summary>
    ''' The balance box is coloured from its text. "0,00", "0" or empty gives the neutral white and
    ''' black. A negative number gives the Critical skin colour and any other number gives Question,
    ''' both with white text. For example, "-150,00" is Critical, while "0,0" is not an exact match
    ''' for zero and so gets Question. Text that is not numeric keeps its previous colours.
    ''' </summary>
    Private Sub txtbakiye_TextChanged(sender As Object, e As EventArgs) Handles txtbakiye.TextChanged
        Try

            If txtbakiye.Text.Trim = "0,00" Or txtbakiye.Text.Trim = "0" Or txtbakiye.Text.Trim = "" Then
                txtbakiye.Properties.Appearance.BackColor = Color.White
                txtbakiye.Properties.Appearance.ForeColor = Color.Black
            Else
                If IsNumeric(txtbakiye.Text.Trim) Then

                    If CDec(txtbakiye.Text.Trim) < 0 Then
                        txtbakiye.Properties.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Critical
                        txtbakiye.Properties.Appearance.ForeColor = Color.White
                    Else
                        txtbakiye.Properties.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Question
                        txtbakiye.Properties.Appearance.ForeColor = Color.White
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the three address editors. Only the button at index 1 opens address selection, and
    ''' the other buttons do nothing here.
    ''' </summary>
    Private Sub txtcaryazisma_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtcaryazisma.ButtonClick, txtcarirs.ButtonClick, txtcarfatura.ButtonClick
        Try
            If e.Button.Index = 1 Then

                AdresSecimiGetir()

            End If


        Catch ex As Exception
        End Try
    End Sub

End Class
