Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraPivotGrid.BrickPageSort
Imports DevExpress.Skins
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraEditors.Repository
Imports System.IO
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Editors
Imports System.Data.SqlClient
Imports DevExpress.ClipboardSource.SpreadsheetML


Partial Public Class FrmMusteriTalep
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One connection serves saving, loading, cancelling and the account lookup. Each of those
    ''' methods closes it if it is still open, opens it fresh, and closes it again on both the
    ''' success and the error path.
    ''' </summary>
    Dim Baglanti As New System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Unsaved-change flag. Degisti sets it on edits, and yeni_talep and Eski_talep clear it after
    ''' filling the screen. It is checked before a new request, before opening the request list, and
    ''' on closing.
    ''' </summary>
    Dim Bekle As Boolean = False
    ''' <summary>
    ''' Sor returns a DialogResult. Every caller goes on only when that result is OK.
    ''' </summary>
    Dim Msg As New Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    ''' <summary>
    ''' Saved as an integer into TALMODUL through CInt, and from there copied into TEKAKTMODUL. The
    ''' constructor replaces the default value.
    ''' </summary>
    Private Mdl As ObredexCommon.Obredex.Enums.Moduller = New ObredexCommon.Obredex.Enums.Moduller
    ''' <summary>
    ''' Only the insert writes this into TALDURUM, and TEKAKTDURUMU copies it from there. The update
    ''' statement never sets TALDURUM, so a saved status such as "İptal Edildi" stays when the
    ''' request is saved again.
    ''' </summary>
    Private Durum As String = "Proje Hazırlık Bekliyor"
    Public Sub New(ByVal _Mdl As ObredexCommon.Obredex.Enums.Moduller)
        InitializeComponent()
        ' A separate connection object is built from the shared command's connection string.
        ' Opening and closing it here does not touch the shared connection.
        Baglanti = New SqlClient.SqlConnection(ObredexCommon.Islemler.Command.Connection.ConnectionString)
        ' Durum depends on the module passed in: ObredexMacProjeHz gives "Proje Hazırlık Bekliyor",
        ' any other module gives "Teklif Hazırlık Bekliyor". This overrides the field's initial
        ' value.
        If _Mdl = Moduller.ObredexMacProjeHz Then Durum = "Proje Hazırlık Bekliyor" Else Durum = "Teklif Hazırlık Bekliyor"
        Mdl = _Mdl
    End Sub
    Private Sub frm_musteri_talep_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' If any step throws, the remaining load steps are skipped and no message is shown.
        Try
            ' The grid layout is saved and restored per user code, keyed by this form's name.
            Dim sr As New Obredex.Editors.SaveRestore(ObredexCommon.Islemler.LayoutPath, ObredexCommon.Islemler.KulKod)
            sr.EventObject(Me.GridView1, MyBase.Name)
            ' Both user lookups bind to the same shared user table. They store KULKOD and display
            ' KULADI.
            txtekleyen.Properties.DataSource = ObredexCommon.Islemler.DtKullanicilar
            txtekleyen.Properties.ValueMember = "KULKOD"
            txtekleyen.Properties.DisplayMember = "KULADI"

            txtguncelleyen.Properties.DataSource = ObredexCommon.Islemler.DtKullanicilar
            txtguncelleyen.Properties.ValueMember = "KULKOD"
            txtguncelleyen.Properties.DisplayMember = "KULADI"

            ' btnTeklif is hidden on every load, whatever module was passed in.
            btnTeklif.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            ' Starting with yeni_talep leaves a blank request, with Bekle cleared, when the form
            ' first shows.
            yeni_talep()

        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' This one handler serves four controls but reads only txtrefno. A change in any of them
    ''' refreshes the caption and the tab visibility.
    ''' </summary>
    Private Sub txtid_TextChanged(sender As Object, e As EventArgs) Handles txtrefno.TextChanged, txtaktkod.TextChanged, txtaktsirano.TextChanged, txtkarttipi.TextChanged
        Try
            ' With an empty reference number the caption reads just "Kayıt No :".
            txtkayitno.Caption = "Kayıt No :" + txtrefno.Text.Trim
            ' An empty or "0" reference number means the record has no saved number yet, so the
            ' third tab stays hidden until one appears.
            If txtrefno.Text.Trim = "" Or txtrefno.Text.Trim = "0" Then
                XtraTabPage3.PageVisible = False
            Else
                XtraTabPage3.PageVisible = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try

            ' The prompt appears only while Bekle is set. Any answer other than OK leaves the
            ' screen untouched.
            If Bekle = True Then
                ' The True/False second argument of Sor varies between callers. The result is
                ' still compared only with OK.
                If Msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş..." & vbCrLf & "Yinede Yeni Talep Oluşturmak İstediğinizden Emin misiniz ...", False) <> Windows.Forms.DialogResult.OK Then Exit Sub
            End If
            yeni_talep()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets every field for a new request. Bekle is cleared last, so the next new request does
    ''' not prompt until Bekle is set again.
    ''' </summary>
    Sub yeni_talep()
        Try
            ' The date is written as day.month.four-digit year with leading zeros, for example the
            ' fifth day of the third month gives "05.03.yyyy".
            txttarih.Text = Now.ToString("dd.MM.yyyy")
            txtsaat.Text = ""
            txttalepno.Text = ""
            txtcarkod.Text = ""
            txtcarunvan.Text = ""
            txtcaryetkili.Text = ""
            ' "Kayıtlı" is the same value CariGetir sets for a found account. Its Text is saved as
            ' TALKARTTIPI and passed to the quote form. It also fires txtid_TextChanged through
            ' txtkarttipi.TextChanged.
            txtkarttipi.EditValue = "Kayıtlı"
            txtnot.Text = ""
            ' An empty string as DataSource empties the document grid until Listele fills it
            ' again.
            GridControl1.DataSource = ""
            ' With no item selected the combo's Text is empty, so an untouched channel saves as ""
            ' in TALKANAL.
            txttaleptipi.SelectedIndex = -1
            txtaktsirano.Text = ""
            txtaktkod.Text = ""
            txteposta.Text = ""
            txttipi.SelectedIndex = -1
            ' An empty EditValue leaves the lookup with no user selected.
            txtekleyen.EditValue = ""
            txteklemetar.Text = ""
            txtgunceleyentar.Text = ""
            txtguncelleyen.EditValue = ""
            XtraTabPage3.PageVisible = False
            ' Clearing txtrefno fires txtid_TextChanged, which sets the caption to "Kayıt No :"
            ' and hides the third tab again.
            txtrefno.Text = ""

            ' The check boxes are not wired to Degisti, so changing only a check box never marks
            ' the screen as unsaved.
            chkkaynakli.Checked = False
            chkkumlama.Checked = False
            chkshop.Checked = False
            chksilindir.Checked = False
            chktalasli.Checked = False

            ' The resets above fire Degisti and set Bekle. Clearing it only after all of them is
            ' what leaves a fresh screen counted as unchanged.
            Bekle = False


        Catch ex As Exception
        End Try
    End Sub

    Private Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Try

            ' Close raises FormClosing, which can still cancel the close when there are unsaved
            ' changes.
            Close()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' txtcarkod is listed for both EditValueChanged and TextChanged; setting the flag twice is
    ''' harmless. Fields filled by code but not listed here, such as txtrefno, txtaktkod and the
    ''' user lookups, do not set Bekle.
    ''' </summary>
    Private Sub Degisti(sender As Object, e As EventArgs) Handles txtcarkod.EditValueChanged, txtcarkod.TextChanged, txtcarunvan.TextChanged, txtcaryetkili.TextChanged, txteposta.TextChanged, txtnot.TextChanged, txtsaat.TextChanged, txttalepno.TextChanged, txttaleptipi.SelectedIndexChanged, txttaleptipi.TextChanged, txttarih.TextChanged, txttipi.SelectedIndexChanged, txttipi.TextChanged
        Bekle = True
    End Sub

    Private Sub FrmMusteriTalep_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Bekle = True Then
                ' Any answer other than OK cancels the close and keeps the form open.
                If Msg.Sor(Msg.AskCloseSave, True) <> Windows.Forms.DialogResult.OK Then e.Cancel = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Kaydet and Kaydet &amp; Yeni: a new request gets its row, its number and its note as an
    ''' activity (TEKAKT, next sequence of the customer code); a loaded one is updated.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick, BarButtonItem13.ItemClick
        Try
            ' The check is on the title, not the code, so a typed title with no code still passes.
            If txtcarunvan.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Müşteri Seçiniz ...", True)
                txtcarkod.Focus()
                Exit Sub
            End If
            If txtnot.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Not Girişi Yapınız ...", True)
                txtnot.Focus()
                Exit Sub
            End If
            If Msg.Sor(Msg.AskSave, False) <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' Val reads the leading number of the text: "" gives 0 and leads to the insert branch,
            ' while "12" gives 12 and leads to an update of record 12.
            Dim refno As Integer = Val(txtrefno.Text)
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim cmd As New SqlCommand("", Baglanti)
            ' The date text must be exactly dd.MM.yyyy. Any other form throws FormatException,
            ' which the Catch below shows through Msg.Hata, and nothing is written.
            cmd.Parameters.AddWithValue("@TARIH", Date.ParseExact(txttarih.Text.Trim, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture))
            cmd.Parameters.AddWithValue("@SAAT", txtsaat.Text.Trim)
            cmd.Parameters.AddWithValue("@MODUL", CInt(Mdl))
            cmd.Parameters.AddWithValue("@DURUM", Durum)
            cmd.Parameters.AddWithValue("@CARKOD", txtcarkod.Text.Trim)
            cmd.Parameters.AddWithValue("@CARUNVAN", txtcarunvan.Text.Trim)
            cmd.Parameters.AddWithValue("@CARYETKILI", txtcaryetkili.Text.Trim)
            cmd.Parameters.AddWithValue("@KARTTIPI", txtkarttipi.Text.Trim)
            cmd.Parameters.AddWithValue("@KANAL", txttaleptipi.Text.Trim)
            cmd.Parameters.AddWithValue("@TIPI", txttipi.Text.Trim)
            cmd.Parameters.AddWithValue("@EPOSTA", txteposta.Text.Trim)
            cmd.Parameters.AddWithValue("@NOT", txtnot.Text.Trim)
            ' Flags are stored as 1 or 0. Eski_talep restores them by comparing with 1.
            cmd.Parameters.AddWithValue("@KAYNAKLI", If(chkkaynakli.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@SHOP", If(chkshop.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@KUMLAMA", If(chkkumlama.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@TALASLI", If(chktalasli.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@SILINDIR", If(chksilindir.Checked, 1, 0))
            ' On insert the same user and time fill both the added and the updated columns.
            cmd.Parameters.AddWithValue("@KULKOD", ObredexCommon.Islemler.KulKod)
            cmd.Parameters.AddWithValue("@ZAMAN", Now)
            If refno = 0 Then
                ' TALAKTSIRANO is the next free sequence in TEKAKT for this customer code. If the
                ' code already has 1, 2 and 3 it gets 4; with none, ISNULL gives 0 and it gets 1.
                ' The trailing SELECT returns the new identity value as an int.
                cmd.CommandText = "INSERT INTO TMUSTERITALEP(TALTARIH,TALSAAT,TALMODUL,TALDURUM,TALCARKOD,TALCARUNVAN,TALCARYETKILI,TALKARTTIPI,TALKANAL,TALTIPI,TALEPOSTA,TALNOT," & vbNewLine & _
                                  "TALAKTKOD,TALAKTSIRANO,TALKAYNAKLI,TALSHOP,TALKUMLAMA,TALTALASLI,TALSILINDIR,TALEKLEYEN,TALEKLEMETAR,TALGUNCELLEYEN,TALGUNCELLEMETAR)" & vbNewLine & _
                                  "VALUES(@TARIH,@SAAT,@MODUL,@DURUM,@CARKOD,@CARUNVAN,@CARYETKILI,@KARTTIPI,@KANAL,@TIPI,@EPOSTA,@NOT," & vbNewLine & _
                                  "@CARKOD,(SELECT ISNULL(MAX(TEKAKTSIRANO),0)+1 FROM TEKAKT WHERE TEKAKTKOD=@CARKOD),@KAYNAKLI,@SHOP,@KUMLAMA,@TALASLI,@SILINDIR,@KULKOD,@ZAMAN,@KULKOD,@ZAMAN)" & vbNewLine & _
                                  "SELECT CAST(SCOPE_IDENTITY() AS int)"
                ' ExecuteScalar returns an Object, which is converted implicitly to Integer here.
                refno = cmd.ExecuteScalar
                ' The request number is the record number, six digits wide.
                cmd.Parameters.AddWithValue("@REFNO", refno)
                ' Example: 42 becomes "000042". A value past 999999 simply prints with more
                ' digits, so 1234567 stays "1234567".
                cmd.Parameters.AddWithValue("@TALNO", refno.ToString("000000"))
                ' The activity row is copied from the request row just inserted. Its TEKAKTKOD and
                ' TEKAKTSIRANO equal TALAKTKOD and TALAKTSIRANO, which is the pair the update
                ' branch later uses to find it. The adding user and time fill both its added and
                ' updated columns.
                cmd.CommandText = "UPDATE TMUSTERITALEP SET TALNO=@TALNO WHERE TALREFNO=@REFNO" & vbNewLine & _
                                  "INSERT INTO TEKAKT(TEKAKTREFNO,TEKAKTKOD,TEKAKTMODUL,TEKAKTSIRANO,TEKAKTTAR,TEKAKTDURUMU,TEKAKTNOT,TEKAKTEKLEYEN,TEKAKTGUNCELLEYEN,TEKAKTEKLEMETAR,TEKAKTGUNCELLEMETAR)" & vbNewLine & _
                                  "SELECT TALREFNO,TALAKTKOD,TALMODUL,TALAKTSIRANO,TALTARIH,TALDURUM,TALNOT,TALEKLEYEN,TALEKLEYEN,TALEKLEMETAR,TALEKLEMETAR FROM TMUSTERITALEP WHERE TALREFNO=@REFNO"
                cmd.ExecuteNonQuery()
            Else
                cmd.Parameters.AddWithValue("@REFNO", refno)
                ' These come from the fields Eski_talep filled, not from the current customer
                ' code. Changing the customer on a saved request therefore updates TALCARKOD, but
                ' the activity is still found under the original code.
                cmd.Parameters.AddWithValue("@AKTKOD", txtaktkod.Text.Trim)
                cmd.Parameters.AddWithValue("@AKTSIRANO", Val(txtaktsirano.Text))
                ' TALMODUL, TALDURUM, TALNO and the added-by columns are left as they were.
                cmd.CommandText = "UPDATE TMUSTERITALEP SET TALTARIH=@TARIH,TALSAAT=@SAAT,TALCARKOD=@CARKOD,TALCARUNVAN=@CARUNVAN,TALCARYETKILI=@CARYETKILI,TALKARTTIPI=@KARTTIPI," & vbNewLine & _
                                  "TALKANAL=@KANAL,TALTIPI=@TIPI,TALEPOSTA=@EPOSTA,TALNOT=@NOT,TALKAYNAKLI=@KAYNAKLI,TALSHOP=@SHOP,TALKUMLAMA=@KUMLAMA,TALTALASLI=@TALASLI,TALSILINDIR=@SILINDIR," & vbNewLine & _
                                  "TALGUNCELLEYEN=@KULKOD,TALGUNCELLEMETAR=@ZAMAN WHERE TALREFNO=@REFNO" & vbNewLine & _
                                  "UPDATE TEKAKT SET TEKAKTTAR=@TARIH,TEKAKTNOT=@NOT,TEKAKTGUNCELLEYEN=@KULKOD,TEKAKTGUNCELLEMETAR=@ZAMAN WHERE TEKAKTKOD=@AKTKOD AND TEKAKTSIRANO=@AKTSIRANO"
                cmd.ExecuteNonQuery()
            End If
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Mesaj(Msg.Saved, False)
            ' "Kaydet & Yeni" clears the screen. Plain "Kaydet" reloads the record, which sets
            ' txtrefno so the next save goes to the update branch.
            If e.Item Is BarButtonItem13 Then yeni_talep() Else Eski_talep(refno)
        Catch ex As Exception
            ' A failed step closes the connection before the error is shown, so the next open
            ' starts clean.
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a saved request into the screen and its documents folder into the Doküman tab.
    ''' </summary>
    Sub Eski_talep(refno As Integer)
        Try
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            ' NOLOCK reads without waiting on locks held by other writers.
            Dim cmd As New SqlCommand("select * FROM TMUSTERITALEP WITH(NOLOCK) WHERE TALREFNO=@REFNO", Baglanti)
            cmd.Parameters.AddWithValue("@REFNO", refno)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            ' If no row matches, the fields keep their earlier values. The folder, the document
            ' list and the Bekle reset below still run.
            If dr.Read Then
                ' CDate assumes TALTARIH holds a date. A NULL there would throw, and the error is
                ' shown by the Catch.
                txttarih.Text = CDate(dr.Item("TALTARIH")).ToString("dd.MM.yyyy")
                txtsaat.Text = dr.Item("TALSAAT").ToString.Trim
                txttalepno.Text = dr.Item("TALNO").ToString.Trim
                txtcarkod.Text = dr.Item("TALCARKOD").ToString.Trim
                txtcarunvan.Text = dr.Item("TALCARUNVAN").ToString.Trim
                txtcaryetkili.Text = dr.Item("TALCARYETKILI").ToString.Trim
                txtkarttipi.EditValue = dr.Item("TALKARTTIPI").ToString.Trim
                txttaleptipi.EditValue = dr.Item("TALKANAL").ToString.Trim
                txttipi.EditValue = dr.Item("TALTIPI").ToString.Trim
                txteposta.Text = dr.Item("TALEPOSTA").ToString.Trim
                txtnot.Text = dr.Item("TALNOT").ToString.Trim
                txtaktkod.Text = dr.Item("TALAKTKOD").ToString.Trim
                ' Left untrimmed, because the save only reads it through Val.
                txtaktsirano.Text = dr.Item("TALAKTSIRANO").ToString
                ' The stored 1 or 0 is compared with 1 to give the check state.
                chkkaynakli.Checked = dr.Item("TALKAYNAKLI") = 1
                chkshop.Checked = dr.Item("TALSHOP") = 1
                chkkumlama.Checked = dr.Item("TALKUMLAMA") = 1
                chktalasli.Checked = dr.Item("TALTALASLI") = 1
                chksilindir.Checked = dr.Item("TALSILINDIR") = 1
                ' The raw KULKOD goes into EditValue, so the lookup shows the matching KULADI from
                ' the user table.
                txtekleyen.EditValue = dr.Item("TALEKLEYEN")
                txteklemetar.Text = dr.Item("TALEKLEMETAR").ToString
                txtguncelleyen.EditValue = dr.Item("TALGUNCELLEYEN")
                txtgunceleyentar.Text = dr.Item("TALGUNCELLEMETAR").ToString
                ' Setting txtrefno fires txtid_TextChanged, which updates the caption and shows
                ' the third tab for a nonzero number.
                txtrefno.Text = refno
            End If
            ' The reader is closed before the connection, since the connection is closed right
            ' after.
            dr.Close()
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            ' TalepKlasor builds the path from txtrefno, so this must come after the fields are
            ' filled. Setting txtyol fires txtyol_TextChanged, which already calls Listele.
            txtyol.Text = TalepKlasor()
            Listele()
            ' Filling the fields above fired Degisti, so the flag is cleared only after all of
            ' them.
            Bekle = False
        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' İptal: the reason typed in FrmMusteriTalepIptalNeden is kept with the saved request.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            ' A record number of 0 means nothing saved is on screen.
            If Val(txtrefno.Text) = 0 Then
                Msg.Mesaj("Lütfen İptal Edilecek Talebi Seçiniz ...", True)
                Exit Sub
            End If
            Dim frm As New FrmMusteriTalepIptalNeden
            ' The dialog's result is not used. Only an empty reason abandons the cancellation.
            frm.ShowDialog()
            If frm.txtneden.Text.Trim = "" Then Exit Sub
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim cmd As New SqlCommand("UPDATE TMUSTERITALEP SET TALDURUM=@DURUM,TALIPTALNEDEN=@NEDEN,TALGUNCELLEYEN=@KULKOD,TALGUNCELLEMETAR=@ZAMAN WHERE TALREFNO=@REFNO", Baglanti)
            cmd.Parameters.AddWithValue("@DURUM", "İptal Edildi")
            cmd.Parameters.AddWithValue("@NEDEN", frm.txtneden.Text.Trim)
            cmd.Parameters.AddWithValue("@KULKOD", ObredexCommon.Islemler.KulKod)
            cmd.Parameters.AddWithValue("@ZAMAN", Now)
            cmd.Parameters.AddWithValue("@REFNO", Val(txtrefno.Text))
            cmd.ExecuteNonQuery()
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Mesaj("Talep İptal Edildi ...", False)
            ' After cancelling, the screen starts a new request, and yeni_talep clears Bekle.
            yeni_talep()
        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Try
            If Bekle = True Then
                ' Unsaved changes are confirmed before another request replaces them.
                If Msg.Sor(Msg.AskAdd, True) <> Windows.Forms.DialogResult.OK Then Exit Sub
            End If
            Dim frm As New TalepListe
            ' Result(0) is the TALREFNO of the picked row.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then Eski_talep(frm.Result(0))
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The saved requests, newest first; the picked one's record number is handed back.
    ''' </summary>
    Private Class TalepListe
        Inherits ObredexForms.FrmListSecim(Of Integer)

        Public Sub New()
            ' @ara is the search text the list supplies. Under SQL Server's default null handling,
            ' a NULL in any of the three joined columns makes the whole string NULL, so that row
            ' never matches the search.
            MyBase.New("Talep Liste", "SELECT TALREFNO,TALNO,TALTARIH,TALCARKOD,TALCARUNVAN,TALKANAL,TALDURUM FROM TMUSTERITALEP WITH(NOLOCK) WHERE TALNO + ' ' + TALCARKOD + ' ' + TALCARUNVAN LIKE '%' + @ara + '%' ORDER BY TALREFNO DESC")
            Kolon("TALNO", "Talep No")
            Kolon("TALTARIH", "Talep Tarihi")
            Kolon("TALCARKOD", "Müşteri Kodu")
            Kolon("TALCARUNVAN", "Müşteri Ünvanı")
            Kolon("TALKANAL", "Talep Şekli")
            Kolon("TALDURUM", "Durum")
        End Sub

        Protected Overrides Function Sonuc(satir As DataRow) As Integer
            ' The column value is converted implicitly to Integer.
            Return satir("TALREFNO")
        End Function
    End Class

    Private Sub btnTeklif_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTeklif.ItemClick
        Try
            Dim teklif As New ObredexTeklif.FrmTeklif
            teklif.Yeni(Moduller.Teklif)
            ' The quote form receives the customer code and card type as they currently stand on
            ' screen.
            teklif.CariGetir(txtcarkod.Text.Trim, txtkarttipi.Text.Trim)
            teklif.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Try
            If txteposta.Text.Trim = "" Then
                Msg.Mesaj("Lütfen E-Posta Adresi Giriniz ...", True)
                txteposta.Focus()
                Exit Sub
            End If
            ' The default mail program opens a message to the customer with the request in it.
            Process.Start("mailto:" & txteposta.Text.Trim & "?subject=" & Uri.EscapeDataString("Talep No : " & txttalepno.Text.Trim) & "&body=" & Uri.EscapeDataString(txtnot.Text.Trim))
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem11_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem11.ItemClick
        Try
            If txtcarkod.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Müşteri Seçiniz ...", True)
                Exit Sub
            End If
            ' The account card opens in the Cari module and shows the customer code from the
            ' screen.
            Dim Kart As New FrmCariKart(Moduller.Cari, FrmCariKart.PotType.Musteri)
            Kart.Eski_carkart(txtcarkod.Text.Trim)
            Kart.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem10_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        Try
            Dim Kart As New FrmCariKart(Moduller.Cari, FrmCariKart.PotType.Musteri)
            Kart.Yeni_carkart()
            Kart.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both the bar button and SimpleButton2 open an empty potential-customer card.
    ''' </summary>
    Private Sub BarButtonItem9_ItemClick(sender As Object, e As EventArgs) Handles BarButtonItem9.ItemClick, SimpleButton2.Click
        Try
            Dim Kart As New FrmCariKart(Moduller.Potansiyel, FrmCariKart.PotType.Musteri)
            Kart.Yeni_carkart()
            Kart.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills title, contact and e-mail from the account card; an unknown code opens the account
    ''' list searched by it.
    ''' </summary>
    Sub CariGetir(kod As String)
        Try
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            ' Only an exact code match is read.
            Dim cmd As New SqlCommand("select TOP 1 CARKOD,CARUNVAN,CARYETKILI,CAREFATEMAIL FROM CARKART WITH(NOLOCK) WHERE CARKOD=@CARKOD", Baglanti)
            cmd.Parameters.AddWithValue("@CARKOD", kod)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                txtcarkod.Text = dr.Item("CARKOD").ToString.Trim
                txtcarunvan.Text = dr.Item("CARUNVAN").ToString.Trim
                txtcaryetkili.Text = dr.Item("CARYETKILI").ToString.Trim
                txteposta.Text = dr.Item("CAREFATEMAIL").ToString.Trim
                txtkarttipi.EditValue = "Kayıtlı"
                ' Both branches close the reader and the connection before going on. This lets the
                ' recursive call below open the connection again.
                dr.Close()
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Else
                dr.Close()
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                ' The account list opens with the unknown code as its search text. A pick calls
                ' CariGetir again with a code that exists, which ends the recursion. Cancelling
                ' leaves the fields unchanged.
                Dim Frm As New FrmListCarKart(True)
                Frm.txtAra.Text = kod
                If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then CariGetir(Frm.Result(0).CarKod)
            End If
        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtcarkod_KeyDown(sender As Object, e As KeyEventArgs) Handles txtcarkod.KeyDown
        ' Enter on a blank code does nothing.
        If e.KeyCode = Keys.Enter And txtcarkod.Text.Trim <> "" Then CariGetir(txtcarkod.Text.Trim)
    End Sub

    Private Sub txtcarkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtcarkod.ButtonClick
        Try
            ' Unlike the Enter path, the list opens with no search text.
            Dim Frm As New FrmListCarKart(True)
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then CariGetir(Frm.Result(0).CarKod)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

#Region "Doküman"
    ''' <summary>
    ''' Each saved request keeps its documents in a folder named after its record number, under
    ''' "Talep" next to the layout folder.
    ''' </summary>
    Function TalepKlasor() As String
        ' The folder sits under the parent of LayoutPath. Path.Combine drops empty parts, so with
        ' no record number the result is the "Talep" folder itself.
        Dim yol As String = IO.Path.Combine(IO.Path.GetDirectoryName(ObredexCommon.Islemler.LayoutPath), "Talep", txtrefno.Text.Trim)
        ' CreateDirectory does nothing if the folder already exists. This means the path returned
        ' always exists.
        IO.Directory.CreateDirectory(yol)
        Return yol
    End Function

    Sub Listele()
        Try
            ' Any error while loading the folder is shown, and the grid keeps its previous data.
            GridControl1.DataSource = klasoryukle(txtyol.Text)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A free name in the shown folder: "ad.uzanti", else "ad (2).uzanti", "ad (3).uzanti" ...
    ''' </summary>
    Function BosAd(ad As String, uzanti As String) As String
        Dim yol As String = IO.Path.Combine(txtyol.Text, ad & uzanti)
        Dim i As Integer = 1
        ' Folders count as taken too. If "Yeni Belge.docx" exists, the loop tries "Yeni Belge
        ' (2).docx", then "(3)" and so on, until a name is free.
        Do While IO.File.Exists(yol) Or IO.Directory.Exists(yol)
            i += 1
            yol = IO.Path.Combine(txtyol.Text, ad & " (" & i & ")" & uzanti)
        Loop
        Return yol
    End Function

    Function SeciliYol() As String
        ' A negative handle means no data row is focused, for example when the grid is empty.
        ' Callers treat "" as "nothing selected".
        If GridView1.FocusedRowHandle < 0 Then Return ""
        ' The full path comes from the "fullname" column of the listed data.
        Return GridView1.GetFocusedRowCellValue("fullname").ToString
    End Function

    ''' <summary>
    ''' Changing folders and pressing refresh both reload the grid.
    ''' </summary>
    Private Sub txtyol_TextChanged(sender As Object, e As EventArgs) Handles txtyol.TextChanged, btnrefresh.Click
        Listele()
    End Sub

    Private Sub btnanaekran_Click(sender As Object, e As EventArgs) Handles btnanaekran.Click
        ' Returns to the current request's own folder from any subfolder.
        txtyol.Text = TalepKlasor()
    End Sub

    Private Sub txtyol_DoubleClick(sender As Object, e As EventArgs) Handles txtyol.DoubleClick
        Try
            ' The folder path opens in the system's file browser.
            Process.Start(txtyol.Text)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A folder opens in the grid; a file opens with the program the system gives its type.
    ''' </summary>
    Private Sub btnopen_Click(sender As Object, e As EventArgs) Handles btnopen.Click, GridControl1.DoubleClick
        Try
            Dim yol As String = SeciliYol()
            If yol = "" Then Exit Sub
            If IO.Directory.Exists(yol) Then txtyol.Text = yol Else Process.Start(yol)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btndelete_Click(sender As Object, e As EventArgs) Handles btndelete.Click
        Try
            Dim yol As String = SeciliYol()
            If yol = "" Then Exit Sub
            If Msg.Sor(Msg.AskDelete, True) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' A folder is deleted together with all its contents.
            If IO.Directory.Exists(yol) Then IO.Directory.Delete(yol, True) Else IO.File.Delete(yol)
            Listele()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnyeni_Click(sender As Object, e As EventArgs) Handles btnnewfolder.Click, btnxls.Click, btnxlsx.Click, btndoc.Click, btndocx.Click, btntxt.Click
        Try
            If sender Is btnnewfolder Then
                ' A new folder is created in the shown folder, named "Yeni Klasör" or the next
                ' free numbered form.
                IO.Directory.CreateDirectory(BosAd("Yeni Klasör", ""))
            Else
                ' Each button maps to its extension. Anything not matched falls to ".txt", which
                ' only btntxt reaches.
                Dim uzanti As String = If(sender Is btnxls, ".xls", If(sender Is btnxlsx, ".xlsx", If(sender Is btndoc, ".doc", If(sender Is btndocx, ".docx", ".txt"))))
                ' File.Create returns an open stream. Closing it at once leaves an empty file that
                ' other programs can open.
                IO.File.Create(BosAd(If(sender Is btntxt, "Yeni Metin Belgesi", "Yeni Belge"), uzanti)).Close()
            End If
            Listele()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnrename_Click(sender As Object, e As EventArgs) Handles btnrename.Click
        Try
            Dim yol As String = SeciliYol()
            If yol = "" Then Exit Sub
            ' An InputBox that is cancelled returns "", which the next check treats as no change.
            Dim ad As String = InputBox("Yeni Adı", "Adını Değiştir", IO.Path.GetFileName(yol)).Trim
            If ad = "" Or ad = IO.Path.GetFileName(yol) Then Exit Sub
            Dim hedef As String = IO.Path.Combine(IO.Path.GetDirectoryName(yol), ad)
            ' Move throws if the target name already exists, and the Catch below shows that error.
            If IO.Directory.Exists(yol) Then IO.Directory.Move(yol, hedef) Else IO.File.Move(yol, hedef)
            Listele()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region

End Class
