' Lists customer account cards from the company database in a grid and lets the user search, open,
' extend or export them. On load, column captions are fetched, the saved grid layout is restored,
' the grid is filled by List, and then permission checks decide which columns and toolbar buttons
' stay visible. The search box drives List through Enter or its button, and key handlers pass
' focus between the search box and the grid. When built as a dialog, a double-click or Enter
' copies the focused row into Result and returns OK. Otherwise it opens the account card form for
' editing.
Imports ObredexCommon

Public Class FrmListCarKart
    ' Geri Dönüş için
    Public Result As New List(Of IResult)
    ''' <summary>
    ''' One picked row in dialog mode, filled field by field from the CARKART, address and log query
    ''' columns by the double-click handler; the caller reads these back from Result after an OK
    ''' result.
    ''' </summary>
    Public Class IResult
        Property CarKod As String
        Property Unvan1 As String
        Property Unvan2 As String
        Property Unvan3 As String
        Property Yetkili As String
        Property Ozkod1 As String
        Property Ozkod2 As String
        Property Ozkod3 As String
        Property Ozkod4 As String
        Property Ozkod5 As String
        Property DovKod As String
        Property Aciklama1 As String
        Property Aciklama2 As String
        Property Aciklama3 As String
        Property Aciklama4 As String
        Property Aciklama5 As String
        Property VergiDairesi As String
        Property VergiNo As String
        Property CarBorc As Decimal
        Property CarAlacak As Decimal
        Property CarBakiye As Decimal
        Property CarYazAdr As Integer
        Property CarSevkAdr As Integer
        Property CarFatAdr As Integer
    End Class
#Region "DEFINE / PROPORY"
    Private Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Private FormDialog As Boolean = False
    Private Yetki As New Obredex.Yetki.Controls(Islemler.KulInfo.KULYETKIKOD, Islemler.Command)
    ''' <summary>
    ''' A separate connection built from the shared command's connection string, so that
    ''' KullaniciGetir can open and close it without touching the connection behind the shared
    ''' command used by List.
    ''' </summary>
    Dim Baglan As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    Private Kisit As New Obredex.Kisit.Controls(Islemler.KulInfo.KULKISITKOD, Islemler.Command)
#End Region
#Region "Form Region"
    Public Sub New(_FormDialog As Boolean)
        ' Bu çağrı Windows Form Tasarımcısı için gereklidir.
        InitializeComponent()
        ' InitializeComponent() çağrısından sonra ilk eklemeniz gereken kod budur.
        FormDialog = _FormDialog
        ' Load also focuses the search box after the grid is filled, so that call is the one the
        ' user sees.
        txtAra.Focus()
    End Sub
#End Region
#Region "Form Başlangıç"
    Private Sub FrmListCarKart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Captions are set before the layout is restored and the grid is configured.
            BaslikGetir()
            'FORM AYARLARI
            Dim _SaveAndRestore As New Obredex.Editors.SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
            ' This restores the saved layout of the grid view for this user, keyed by the form
            ' name.
            _SaveAndRestore.EventObject(GridViewCariListesi, MyBase.Name)

            Dim GrdVwListe As New Obredex.Views.Grid(GridViewCariListesi, BarManager1)
            GrdVwListe.ListeAyar(60, True)

            ' List runs after the grid view is configured, so the rows land in the prepared view.
            List()

            txtAra.Focus()

            If FormDialog Then
                ' In dialog mode this toolbar is hidden, leaving the form as a picker.
                Bar2.Visible = False
            Else
                Bar2.Visible = True
            End If
            ' YetkiKontol runs after the layout is restored, so its Visible settings override
            ' whatever the saved layout had for the guarded columns.
            YetkiKontol()
            KullaniciGetir()
        Catch ex As Exception
            Msg.Hata(ex)
            ' A failure anywhere in the load steps still ends with a fresh attempt to fill the
            ' grid.
            List()
        End Try
    End Sub
#End Region
#Region "Başlık Getir"
    Public Sub BaslikGetir()
        Try
            ' Two lookups are made against the same titles object: one for the five special-code
            ' columns and one for the five note columns, each result carrying the captions in
            ' Saha1 to Saha5.
            Dim ClGnlPrm As New Obredex.Data.Eta.Titles(Islemler.Command, Obredex.Enums.Moduller.Cari)
            Dim Res As Obredex.Data.Eta.Titles.IResult = ClGnlPrm.Islem(Obredex.Data.Eta.Titles.Type.CariOzelKod)
            colCAROZKOD1.Caption = Res.Saha1
            colCAROZKOD2.Caption = Res.Saha2
            colCAROZKOD3.Caption = Res.Saha3
            colCAROZKOD4.Caption = Res.Saha4
            colCAROZKOD5.Caption = Res.Saha5
            Res = ClGnlPrm.Islem(Obredex.Data.Eta.Titles.Type.CariAcikla)
            colCARACIK1.Caption = Res.Saha1
            colCARACIK2.Caption = Res.Saha2
            colCARACIK3.Caption = Res.Saha3
            colCARACIK4.Caption = Res.Saha4
            colCARACIK5.Caption = Res.Saha5
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region
#Region "Yetki Kontrol"
    Public Sub YetkiKontol()
        Try
            ' Balance columns and the statement button follow the statement permission. Turning
            ' off ShowInCustomizationForm as well keeps a user without the permission from putting
            ' the columns back through the column chooser.
            If Yetki.Cari(Obredex.Yetki.Cari.rprEkstre, False) Then
                colCARALACAKTOP.Visible = True
                colCARBORCTOP.Visible = True
                colCARBAKIYE.Visible = True
                btnHesapEkstresi.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                colCARALACAKTOP.OptionsColumn.ShowInCustomizationForm = True
                colCARBORCTOP.OptionsColumn.ShowInCustomizationForm = True
                colCARBAKIYE.OptionsColumn.ShowInCustomizationForm = True
            Else
                colCARALACAKTOP.Visible = False
                colCARBORCTOP.Visible = False
                colCARBAKIYE.Visible = False
                btnHesapEkstresi.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                colCARALACAKTOP.OptionsColumn.ShowInCustomizationForm = False
                colCARBORCTOP.OptionsColumn.ShowInCustomizationForm = False
                colCARBAKIYE.OptionsColumn.ShowInCustomizationForm = False
            End If
            ' The insert and update log columns follow the same pattern under the log permission.
            If Yetki.Cari(Obredex.Yetki.Cari.CariLoglari, False) Then
                colEKLEYEN.Visible = True
                colEKLEMETARIHI.Visible = True
                colGUNCELLEYEN.Visible = True
                colGUNCELLEMETARIHI.Visible = True
                colEKLEYEN.OptionsColumn.ShowInCustomizationForm = True
                colEKLEMETARIHI.OptionsColumn.ShowInCustomizationForm = True
                colGUNCELLEYEN.OptionsColumn.ShowInCustomizationForm = True
                colGUNCELLEMETARIHI.OptionsColumn.ShowInCustomizationForm = True
            Else
                colEKLEYEN.Visible = False
                colEKLEMETARIHI.Visible = False
                colGUNCELLEYEN.Visible = False
                colGUNCELLEMETARIHI.Visible = False
                colEKLEYEN.OptionsColumn.ShowInCustomizationForm = False
                colEKLEMETARIHI.OptionsColumn.ShowInCustomizationForm = False
                colGUNCELLEYEN.OptionsColumn.ShowInCustomizationForm = False
                colGUNCELLEMETARIHI.OptionsColumn.ShowInCustomizationForm = False
            End If
            ' The activity button needs three things: at least one config entry, CRM enabled on
            ' the first entry, and the activity-add permission. AndAlso stops before Config(0) is
            ' read when the list is empty.
            Dim Crm = (Islemler.Config.Count > 0 AndAlso Islemler.Config(0).MdlCrm AndAlso Yetki.Crm(Obredex.Yetki.Crm.AktiviteEkle, False))
            btnYeniAktivite.Visibility = If(Crm, DevExpress.XtraBars.BarItemVisibility.Always, DevExpress.XtraBars.BarItemVisibility.Never)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region
#Region "Custom Col"
    Private Sub GridViewCariListesi_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridViewCariListesi.CustomColumnDisplayText
        Try
            ' Null values and dates in the year 1900 show as empty text. Any other value is shown
            ' as is. If the value cannot be converted to a date, the empty Catch leaves the grid's
            ' default text. When the log date columns are SQL Server date types, ISNULL with '' in
            ' List turns a missing date into 1 January 1900, which is why that year is blanked.
            If e.Column.FieldName = "EKLEMETARIHI" Then e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            If e.Column.FieldName = "GUNCELLEMETARIHI" Then e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "KullaniciGetir"
    Public Sub KullaniciGetir()
        Try
            ' Closing first means the Open that follows is not called on a connection already left
            ' open by an earlier call.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlClient.SqlCommand
            Komut.Connection = Baglan
            ' The user list comes from the master database named by Islemler.MasterName. The
            ' control binds KULKOD as the value and KULADI as the text.
            Komut.CommandText = "SELECT KULADI,KULKOD FROM " & Islemler.MasterName & "..TKULDETAY WITH(NOLOCK)"
            Dim From As New SqlClient.SqlDataAdapter(Komut)
            Dim Table As New DataTable
            From.Fill(Table)
            secKullanici.DataSource = Table
            secKullanici.ValueMember = "KULKOD"
            secKullanici.DisplayMember = "KULADI"
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region
#Region "LIST"
    'SIRKET LOG KULLAN
    Public Sub List()

        ' The CariKartListe permission is checked with True as its second argument. Without that
        ' permission the method returns before running any query, and the grid keeps whatever it
        ' held before.
        Try
            'EKRAN KONTROL
            If Not Yetki.Cari(Obredex.Yetki.Cari.CariKartListe, True) Then Exit Sub
            ' The returned string is pasted straight after WHERE 1=1, so it must be empty or a run
            ' of further conditions.
            Dim KisitString As String = Kisit.ModulKontrol(Obredex.Enums.Moduller.Cari, 1)

            ' The search text is trimmed, each * becomes %, single quotes are doubled and the
            ' result is uppercased. It is then wrapped in % on both sides and matched against
            ' code, title and contact joined by spaces. Example: "ab*c" becomes LIKE '%AB%C%'.
            ' Both joins filter on fixed module, topic, type and item values. The trailing * adds
            ' every column of all three tables after the aliased ones.
            Islemler.Command.CommandText = "select ISNULL(T2.SIRLOGILKKULKOD,'') AS EKLEYEN,
ISNULL(T2.SIRLOGILKTAR,'') AS EKLEMETARIHI,
ISNULL(T2.SIRLOGSONKULKOD,'') AS GUNCELLEYEN,
ISNULL(T2.SIRLOGSONTAR,'') AS GUNCELLEMETARIHI,
    ADR.ADRADRES1,
    ADR.ADRIL,
    ADR.ADRILCE,
	ADR.ADRULKE,
	ADR.ADRTEL1,
	ADR.ADRTEL2,
	ADR.ADRTEL3,
	ADR.ADREMAIL1,
* from " & Islemler.SirketName & "..CARKART WITH(NOLOCK)
LEFT JOIN " & Islemler.SirketName & "..SIRKETLOG T2 WITH(NOLOCK) ON(CARKART.CARKOD=T2.SIRLOGKYTKODU AND T2.SIRLOGMODUL='2' AND T2.SIRLOGKONU='1' AND SIRLOGKYTTIPI='1')
 LEFT JOIN " & Islemler.SirketName & "..ADRESLER ADR WITH (NOLOCK) ON ADR.ADRKOD1 = CARKART.CARKOD AND ADR.ADRMODUL = '2' AND ADR.ADRITEMNO = 1

WHERE 1=1 " & KisitString & " AND
UPPER(CARKOD) + ' ' + UPPER(CARUNVAN) + ' ' + UPPER(CARYETKILI) LIKE '%' + '" & txtAra.Text.Trim.Replace("*", "%").Replace("'", "''").ToUpper & "'+'%'
            ORDER BY CARKOD"

            ' The shared command, with the text just set, is handed to the fill helper together
            ' with GridControl1.
            Obredex.Data.DataFill.View(Islemler.Command, GridControl1)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region
#Region "GridControl1_DoubleClick"
    Private Sub GridControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.DoubleClick
        Try
            ' Only non-negative row handles are data rows. Negative handles (for example group
            ' rows) are ignored.
            If GridViewCariListesi.FocusedRowHandle >= 0 Then
                Dim Row = GridViewCariListesi.GetDataRow(GridViewCariListesi.FocusedRowHandle)
                Dim CariKodu As String = Row("CARKOD").ToString.Trim
                If FormDialog Then
                    ' Row fields are assigned to typed properties by implicit conversion. A DBNull
                    ' in any of them throws, and the empty Catch below then leaves Result
                    ' unchanged and the dialog open. Each pick appends, so Result can hold more
                    ' than one entry if the form is not closed.
                    Result.Add(New IResult With {
                                           .CarKod = CariKodu,
                                           .Unvan1 = Row("CARUNVAN"),
                                           .Unvan2 = Row("CARUNVAN2"),
                                           .Unvan3 = Row("CARUNVAN3"),
                                           .Yetkili = Row("CARYETKILI"),
                                           .Ozkod1 = Row("CAROZKOD1"),
                                           .Ozkod2 = Row("CAROZKOD2"),
                                           .Ozkod3 = Row("CAROZKOD3"),
                                           .Ozkod4 = Row("CAROZKOD4"),
                                           .Ozkod5 = Row("CAROZKOD5"),
                                           .DovKod = Row("CARDOVKOD1"),
                                           .Aciklama1 = Row("CARACIK1"),
                                           .Aciklama2 = Row("CARACIK2"),
                                           .Aciklama3 = Row("CARACIK3"),
                                           .Aciklama4 = Row("CARACIK4"),
                                           .Aciklama5 = Row("CARACIK5"),
                                           .CarBorc = Row("CARBORCTOP"),
                                           .CarAlacak = Row("CARALACAKTOP"),
                                           .CarBakiye = Row("CARBAKIYE"),
                                           .CarYazAdr = Row("CARYAZADRNO"),
                                           .CarSevkAdr = Row("CARIRSADRNO"),
                                           .CarFatAdr = Row("CARFATADRNO"),
                                           .VergiDairesi = Row("CARVERDAIRE"),
                                           .VergiNo = Row("CARVERHESNO")
                                           })
                    ' On a form shown with ShowDialog, setting DialogResult closes it and returns
                    ' OK to the caller.
                    DialogResult = System.Windows.Forms.DialogResult.OK
                Else
                    ' The edit form is shown modally and disposed here. The list is not refreshed
                    ' afterwards.
                    Dim Frm As New FrmCariKart(Obredex.Enums.Moduller.Cari, FrmCariKart.PotType.Musteri)
                    Frm.Eski_carkart(CariKodu)
                    Frm.ShowDialog()
                    Frm.Dispose()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "GridControl1_KeyDown"
    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown
        Try
            ' Up on the first row wraps to the last data row. Down or PageDown on the last row
            ' wraps to the first. PageUp on the first row moves to the search box.
            If e.KeyCode = System.Windows.Forms.Keys.Up Then
                If GridViewCariListesi.FocusedRowHandle = 0 Then
                    GridViewCariListesi.FocusedRowHandle = GridViewCariListesi.DataRowCount - 1
                End If
            ElseIf e.KeyCode = System.Windows.Forms.Keys.PageUp Then
                If GridViewCariListesi.FocusedRowHandle = 0 Then
                    txtAra.Focus()
                End If
            ElseIf (e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageDown) And GridViewCariListesi.FocusedRowHandle = GridViewCariListesi.DataRowCount - 1 Then
                GridViewCariListesi.FocusedRowHandle = 0
            ElseIf e.KeyCode = System.Windows.Forms.Keys.Enter Then
                ' Enter reuses the double-click path, so it behaves the same in dialog and normal
                ' mode.
                GridControl1_DoubleClick(sender, e)
            ElseIf e.KeyCode = System.Windows.Forms.Keys.Escape Then
                Me.Close()
            Else
                ' Down and PageDown on rows other than the last reach this branch, and this check
                ' keeps them in the grid. Any other key sends focus to the search box, so typing
                ' starts a new search.
                If e.KeyCode <> Keys.Down And e.KeyCode <> Keys.PageDown And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.PageUp And e.KeyCode <> Keys.Enter Then
                    txtAra.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "Text Changed"
    Private Sub txtAra_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAra.TextChanged
        Try
            ' Button 0 shows a search icon when the box is empty and a clear icon otherwise. Both
            ' kinds lead to the same click handler.
            If txtAra.Text.Trim = "" Then
                txtAra.Properties.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Search
            Else
                txtAra.Properties.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Clear
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "txtAra_KeyDown"
    Private Sub txtAra_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtAra.KeyDown
        Try
            ' Typing alone does not search. Only Enter calls List, and Down or PageDown hand focus
            ' to the grid.
            If e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.Down Then GridViewCariListesi.Focus()
            If e.KeyCode = Keys.Enter Then
                If txtAra.Text.Trim = "" Then
                    txtAra.Properties.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Search
                Else
                    txtAra.Properties.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Clear
                End If
                List()
            End If
            If e.KeyCode = Keys.Escape Then Me.Close()
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "Kapat Butonu"
    Private Sub btnKapat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region
#Region "Yeni Butonu"
    Private Sub btnYeni_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeni.ItemClick
        Try
            Dim Carkart As New FrmCariKart(Obredex.Enums.Moduller.Cari, FrmCariKart.PotType.Musteri)
            Carkart.Yeni_carkart()
            ' The new-card form is shown modelessly, so this list is not refreshed when it closes.
            Carkart.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region
#Region "Düzenle"
    Private Sub btnDuzenle_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDuzenle.ItemClick
        Try
            GridControl1_DoubleClick(sender, e)
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "Hesap Ekstresi"
    Private Sub btnHesapEkstresi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHesapEkstresi.ItemClick
        Try
            ' The permission is checked again here with True, even though YetkiKontol already
            ' hides the button when the permission is missing.
            If GridViewCariListesi.FocusedRowHandle < 0 Then Exit Sub
            'EKRAN KONTROL
            If Not Yetki.Cari(Obredex.Yetki.Cari.rprEkstre, True) Then Exit Sub

            Dim _Carkod = GridViewCariListesi.GetFocusedRowCellValue("CARKOD").ToString.Trim
            If _Carkod = "" Then Exit Sub

            Dim EkstreForm As New FrmRprCarEkstre
            ' The statement form is prepared in this order: reset first, then the single account
            ' code, then the statement query.
            EkstreForm.Yeni()
            EkstreForm.TekCariGetir(_Carkod)
            EkstreForm.CariEkstreGetir()
            EkstreForm.WindowState = FormWindowState.Maximized
            EkstreForm.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region
#Region "Yeni Aktivite"
    Private Sub btnYeniAktivite_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniAktivite.ItemClick
        Try
            ' These are the same three conditions that decide the button's visibility in
            ' YetkiKontol, checked again at click time.
            If GridViewCariListesi.FocusedRowHandle < 0 Then Exit Sub
            'EKRAN KONTROL
            If Islemler.Config.Count = 0 OrElse Not Islemler.Config(0).MdlCrm Then Exit Sub
            If Not Yetki.Crm(Obredex.Yetki.Crm.AktiviteEkle, True) Then Exit Sub

            Dim _Carkod = GridViewCariListesi.GetFocusedRowCellValue("CARKOD").ToString.Trim
            If _Carkod = "" Then Exit Sub

            ' The activity form is created with 0 and the focused account code under the customer
            ' module, then prepared for a new entry before it is shown.
            Dim AktiviteForm As New ObredexCrmForms.FrmAktivite(0, _Carkod, Obredex.Enums.Moduller.Cari)
            AktiviteForm.Yeni_teklifduz_activite()
            AktiviteForm.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region
#Region "Yenile"
    Private Sub btnYenile_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYenile.ItemClick
        Try
            List()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region
#Region "txtAra_ButtonClick"
    Private Sub txtAra_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAra.ButtonClick
        Try
            ' Either icon on button 0 clears the text and reloads the full list.
            If e.Button.Index = 0 Then
                txtAra.Text = ""
                List()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region
#Region "DISA AKTAR"
    Private Sub btnDisaVer_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisaVer.ItemClick
        Try
            ' The export dialog receives the grid view itself and a fixed title. Errors are
            ' swallowed by the empty Catch.
            Dim FrmExport = New ObredexForms.FrmExport(GridViewCariListesi, "Müşteri Listesi")
            FrmExport.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
