' Manages the blank "new card" state of the account card form and how the user moves between saved
' cards. Yeni_carkart checks permissions, resets every editor to its default, builds the empty
' address, technical note and supply grids, and finally clears the Bekle flag. The shared
' TextChanged handler sets Bekle whenever an editor changes, and the navigation handler reads it
' before leaving the card. Navigation, the payment list and the new-card setup all share the
' form-level Baglan connection and Komut command. The duplicate-code check on txtsatkod uses its
' own connection, and the lookup buttons fill fields from modal selection dialogs.
Imports DevExpress.XtraEditors
Imports ObredexCommon.Islemler
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Mesajlar
Imports DevExpress.XtraGrid
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPivotGrid
Imports DevExpress.Utils.MVVM.Services
Imports System.Drawing.Printing
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors.Repository
Imports ObredexCommon.Obredex.Params.ParamList
Imports System.Data.SqlClient
Imports System.Windows.Forms
Partial Public Class FrmCariKart
    Inherits XtraForm
#Region "Metodlar"
    ''' <summary>
    ''' Fills the txtodemesekli combo with the ODEMEACIKLAMA values from the TTANODEME table in the
    ''' current company database. Rows with a null description are skipped, and the others are
    ''' trimmed. Errors go to Msg.Hata and leave the combo as far as it was filled.
    ''' </summary>
    Sub OdemeGetir()
        Try
            ' Calling Open on a SqlConnection that is already open throws, so the shared
            ' connection is closed first and then reopened.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim commd As New SqlCommand
            commd.Connection = Baglan
            ' The SirketName prefix with ".." selects the company database and its default schema.
            commd.CommandText = "SELECT * FROM " & ObredexCommon.Islemler.SirketName & "..TTANODEME WITH(NOLOCK)"
            Dim sqldat As New DataTable
            Dim adapter As New SqlDataAdapter(commd)
            adapter.Fill(sqldat)
            txtodemesekli.Properties.Items.Clear()
            ' The blank first entry lets no payment be chosen. Because of it Items.Count is at
            ' least 1, so the check below always selects index 0, which is this blank entry.
            txtodemesekli.Properties.Items.Add("")
            For Each hafizaSatir As DataRow In sqldat.Rows
                If IsDBNull(hafizaSatir("ODEMEACIKLAMA")) = False Then
                    txtodemesekli.Properties.Items.Add(hafizaSatir("ODEMEACIKLAMA").ToString.Trim)
                End If
            Next
            If txtodemesekli.Properties.Items.Count > 0 Then txtodemesekli.SelectedIndex = 0
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form to a new, unsaved card. Sales needs the Cari permission and CRM needs the
    ''' Potansiyel_Musteri_Adayi permission; any other module skips the check. Fields are cleared or
    ''' filled from ParamList defaults, and the address, technical note and supply grids are
    ''' rebuilt. The order matters: Bekle is cleared last.
    ''' </summary>
    Sub Yeni_carkart()
        Try
            If modul = Moduller.Satislar Then
                ' When the permission check returns False the method exits at once and the form
                ' keeps the card it showed before.
                If Not Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.Cari, True) Then Exit Sub
            ElseIf modul = Moduller.Crm Then
                If Not Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.Potansiyel_Musteri_Adayi, True) Then Exit Sub
            End If

            If modul = Moduller.Satislar Then
                ' The navigation handler compares txtdurum against these exact strings to detect a
                ' new card, so any change to them must also be made there.
                txtdurum.Text = "Yeni Cari Kartı"
            ElseIf modul = Moduller.Crm Then
                ' If _PotType is neither Musteri nor Tedarikci, txtdurum keeps whatever text it
                ' had before.
                If _PotType = PotType.Musteri Then
                    txtdurum.Text = "Yeni Potansiyel Müşteri Adayı"
                ElseIf _PotType = PotType.Tedarikci Then
                    txtdurum.Text = "Yeni Potansiyel Tedarikçi Adayı"
                End If
            End If

            Me.AdresSecimiGetir()

            txtsatkod.Properties.ReadOnly = False 'cari kod düzenlemeye açılıyor..
            btnSil.Enabled = False 'cari silme butonu pasifleştiriliyor.
            txtsatkod.Text = ""
            ' The five special codes start from parameter defaults instead of blank, so a new card
            ' is pre-coded as configured.
            txtsatozkod1.Text = ObredexCommon.Obredex.Params.ParamList.Cari.KKartOzelKodOnDegerOzelKod1
            txtsatozkod2.Text = ObredexCommon.Obredex.Params.ParamList.Cari.KKartOzelKodOnDegerOzelKod2
            txtsatozkod3.Text = ObredexCommon.Obredex.Params.ParamList.Cari.KKartOzelKodOnDegerOzelKod3
            txtsatozkod4.Text = ObredexCommon.Obredex.Params.ParamList.Cari.KKartOzelKodOnDegerOzelKod4
            txtsatozkod5.Text = ObredexCommon.Obredex.Params.ParamList.Cari.KKartOzelKodOnDegerOzelKod5

            txtsatunvan.Text = ""
            txtsatunvan2.Text = ""
            txtsatunvan3.Text = ""
            txtsatyetkili.Text = ""
            txtsatyetkili2.Text = ""
            txtsatyetkili3.Text = ""

            ' The five description fields also start from parameter defaults.
            txtsataciklama1.Text = ObredexCommon.Obredex.Params.ParamList.Cari.KKartAciklamaOnDegerAciklama1
            txtsataciklama2.Text = ObredexCommon.Obredex.Params.ParamList.Cari.KKartAciklamaOnDegerAciklama2
            txtsataciklama3.Text = ObredexCommon.Obredex.Params.ParamList.Cari.KKartAciklamaOnDegerAciklama3
            txtsataciklama4.Text = ObredexCommon.Obredex.Params.ParamList.Cari.KKartAciklamaOnDegerAciklama4
            txtsataciklama5.Text = ObredexCommon.Obredex.Params.ParamList.Cari.KKartAciklamaOnDegerAciklama5

            txtsatvergidaire.Text = ""
            txtsatvergino.Text = ""
            txtsattcno.Text = ""

            txtsatsevno.Text = ""
            txtOzelKartNo.Text = ""
            txtsatasgrupkodu.Text = ""
            txtcarsektorgrupkodu.Text = ""
            txtcarbolgegrupkodu.Text = ""
            txtlogo.Image = Nothing
            txtcargrup.Text = ""

            ' Assigning CSng(0) to Text converts it implicitly, so the limit fields show "0".
            txtsatkredilimit.Text = CSng(0)
            txtsatrisklimit.Text = CSng(0)
            txtteminat.Text = CSng(0)

            txtsatuyari.Text = ""
            chksatkaraliste.Checked = False
            txtsatkarauyari.Text = ""

            txtpotcalflag.Text = "İzin Ver"

            'Ödeme Şekli
            txtodemesekli.Text = "Vadeli"

            txtteslimat.EditValue = 0

            txtmuhkodu.Text = ""
            txtekchar1.Text = ""


            txtodemenotu.Text = ""

            'ödeme şekli varsayılan checklistcontrol ayarları
            chkodemesekli.UnCheckAll()
            ' Items are checked by position. Index 0 is cash and index 3 is credit card, so
            ' reordering the list changes the defaults. With fewer than four items this throws,
            ' and the Catch stops the reset halfway through.
            chkodemesekli.SetItemChecked(0, True)   'nakit seçili gelecek.
            chkodemesekli.SetItemChecked(3, True)   'kredi kartı seçili gelecek.


            ' These three are set to 0 here and then to 1 after the address grid loads, so a new
            ' card ends with 1.
            txtcaryazisma.EditValue = 0
            txtcarfatura.EditValue = 0
            txtcarirs.EditValue = 0

            txtodemegun.EditValue = 0

            txtSatIskYuz.EditValue = 0

            txtSatAlisFiyNo.Text = ""
            txtSatSatisFiyNo.Text = ""
            txtSatFiyListesi.Text = ""
            txtSatDovKod.Text = ""
            txtSatDovTur.Text = ""

            ' The placeholder resource replaces the Nothing set earlier, so a new card shows the
            ' "no image" picture.
            txtlogo.Image = My.Resources.Resources.ResimYok

            imagechange = False

            chkIlkNumuneKontrolu.Checked = False 'Yeni kart açıldığında kontrol değeri false yapılır

            txtFirmaTipi.EditValue = 0
            txtUygulamaTipi.EditValue = 0
            txtSenaryoTipi.EditValue = 0

            txtFatEPosta.Text = ""
            ' The e-invoice and e-waybill date fields default to the current date and time.
            txtEFatGecTar.EditValue = Now
            txtIrsEPosta.Text = ""
            txtEIrsGecTar.EditValue = Now

            txtEFatDonemTip.EditValue = 0
            txtGonderimSekli.EditValue = 0

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Komut.Connection = Baglan
            ' Returns one row per BASLIKTAN heading of the sales module with BASKONU 41, ordered
            ' by BASITEMNO. Each address column is a correlated TOP 1 lookup in ADRESLER on the
            ' same item number with ADRKOD1 = @kod. @kod is a T-SQL local variable set to ''
            ' inside the batch, not a command parameter, so only address rows stored with an empty
            ' code can fill these cells. The Yetkili column is always an empty string.
            Komut.CommandText = "declare @kod VARCHAR(MAX)
                        set @kod=''
SELECT BASKOD AS 'BASLIK',
(SELECT top 1 ADRTIP FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'ADRTIP',
'' As 'Yetkili',
(SELECT top 1 ADRADRES1 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Adres 1',
(SELECT top 1 ADRADRES2 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Adres 2',
(SELECT top 1 ADRADRES3 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Adres 3',
(SELECT top 1 ADRPOSTAKOD FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Posta Kodu',
(SELECT top 1 ADRULKE FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Ülke',
(SELECT top 1 ADRIL FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'İl',
(SELECT top 1 ADRILCE FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'İlçe',
(SELECT top 1 ADRTEL1 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Telefon 1',
(SELECT top 1 ADRTEL2 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Telefon 2',
(SELECT top 1 ADRTEL3 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Telefon 3',
(SELECT top 1 ADRFAX1 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Fax 1',
(SELECT top 1 ADRFAX2 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Fax 2',
(SELECT top 1 ADRFAX3 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Fax 3',
(SELECT top 1 ADREMAIL1 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'E-Mail 1',
(SELECT top 1 ADREMAIL2 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'E-Mail 2',
(SELECT top 1 ADREMAIL3 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'E-Mail 3',
(SELECT top 1 ADRURL1 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Web 1',
(SELECT top 1 ADRURL2 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Web 2',
(SELECT top 1 ADRURL3 FROM " & ObredexCommon.Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & Moduller.Satislar & "') As 'Web 3'
                        FROM " & ObredexCommon.Islemler.SirketName & "..BASLIKTAN WHERE BASLIKTAN.BASMODUL='" & Moduller.Satislar & "' AND BASLIKTAN.BASKONU=41 ORDER BY BASITEMNO"

            ' The adapter is bound to the shared Komut object. Changing Komut.CommandText later
            ' makes the same adapter run the new query, which the supply table relies on below.
            Dim da As New SqlDataAdapter(Komut)
            Dim dt As New DataTable
            da.Fill(dt)
            GridControl1.DataSource = dt

            ' This final value of 1 overrides the 0 assigned during the field reset.
            txtcaryazisma.EditValue = 1
            txtcarfatura.EditValue = 1
            txtcarirs.EditValue = 1

            'teknik not tablosu oluşturuluyor.
            Dim dt_teknikNot As DataTable = New DataTable
            ' The column names match the grid's field names, so the technical note grid binds to
            ' this in-memory table.
            dt_teknikNot.Columns.Add("CARDETBOLUM", GetType(String))
            dt_teknikNot.Columns.Add("CARDETNOT", GetType(String))
            GridControl7.DataSource = dt_teknikNot

            'TEDARİK TABLOSU OLUŞTURULUYOR.
            Komut.CommandText = "select TOP 1  * from " & ObredexCommon.Islemler.SirketName & "..STKTEDARIK WHERE 0=1"
            ' WHERE 0=1 returns no rows, but Fill still creates the real STKTEDARIK columns, so
            ' the supply grid gets an empty table with the right schema.
            Dim dt_StkTedarik As DataTable = New DataTable
            da.Fill(dt_StkTedarik)
            gridTedarik.DataSource = dt_StkTedarik
            Dim sayi As Integer = 0
            ' The loop runs for sayi 0 through 10, which is 11 passes, so each grid starts with 11
            ' blank rows.
            Do While sayi <= 10
                Me.GridViewTeknikNot.AddNewRow()
                Me.gridViewTedarik.AddNewRow()
                sayi = sayi + 1
            Loop
            ' Focus is moved to the first of the new rows in both grids.
            GridViewTeknikNot.FocusedRowHandle = 0
            gridViewTedarik.FocusedRowHandle = 0

            If Baglan.State = ConnectionState.Open Then Baglan.Close()

            ' Focusing the code field means the duplicate-code check in txtsatkod_Leave runs when
            ' the user moves on.
            txtsatkod.Focus()

            ' Most Text and EditValue assignments above fire txtsatkod_TextChanged, which sets
            ' Bekle to True. Resetting it last makes a freshly opened blank card count as
            ' unchanged, so navigation does not ask about unsaved data. Any default assigned after
            ' this line would mark the card as changed.
            Bekle = False

        Catch ex As Exception
            ' Unlike the other methods, errors here show only the exception message through
            ' Msg.Mesaj.
            Msg.Mesaj(ex.Message, True)

        End Try

    End Sub

#End Region

#Region "Olay"

    'Gezinme Olayları 
    Private Sub btnOnceki_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOnceki.ItemClick, btnSonraki.ItemClick, btnIlk.ItemClick, btnSon.ItemClick
        ' Shared by the first, previous, next and last buttons, and tells them apart by
        ' e.Item.Name. Sales navigates CARKART, narrowed by the Kisit filter, while CRM navigates
        ' SATKART without it. The result is one code in SQL string order: for example, "Sonraki"
        ' on C002 with C003 next loads C003, and on the last code it finds nothing and shows a
        ' message.
        Try
            If Bekle = True Then
                ' Navigation continues only when the user answers OK; any other answer keeps the
                ' unsaved edits on screen.
                If Msg.Sor(Msg.AskAdd, True) = DialogResult.OK Then
                Else
                    Exit Sub
                End If
            End If

            ' While a new card is open, navigation stops silently. This test depends on the exact
            ' status texts set in Yeni_carkart.
            If txtdurum.Text = "Yeni Cari Kartı" Or txtdurum.Text = "Yeni Potansiyel Müşteri Adayı" Or txtdurum.Text = "Yeni Potansiyel Tedarikçi Adayı" Then
                Exit Sub
            End If

            Dim Kod As String = ""
            ' kisitla is placed between "1=1 " and the code condition, so for valid SQL it must be
            ' empty or a condition that starts with its own connector.
            Dim kisitla As String = Kisit.ModulKontrol(Moduller.Satislar, 1)

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Komut.Connection = Baglan
            Komut.Parameters.Clear()
            ' The current code is passed as a parameter. The first and last queries never
            ' reference it.
            Komut.Parameters.AddWithValue("@gecerliKod", Me.txtsatkod.Text.ToString.Trim)

            If modul = Moduller.Satislar Then 'satışlar modülü ise
                If e.Item.Name = btnSonraki.Name Then
                    Komut.CommandText = "select TOP 1 CARKOD from " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) where 1=1 " + kisitla + " AND CARKOD>@gecerliKod ORDER BY CARKOD asc"
                ElseIf e.Item.Name = btnOnceki.Name Then
                    Komut.CommandText = "select TOP 1 CARKOD from " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) where 1=1 " + kisitla + " AND CARKOD<@gecerliKod ORDER BY CARKOD DESC"
                ElseIf e.Item.Name = btnIlk.Name Then
                    Komut.CommandText = "select TOP 1 CARKOD from " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " + kisitla + " ORDER BY CARKOD ASC"
                ElseIf e.Item.Name = btnSon.Name Then
                    Komut.CommandText = "select TOP 1 CARKOD from " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " + kisitla + " ORDER BY CARKOD DESC"
                End If
            ElseIf modul = Moduller.Crm Then 'crm modülü ise 
                If e.Item.Name = btnSonraki.Name Then
                    Komut.CommandText = "select TOP 1 SATKOD from " & ObredexCommon.Islemler.SirketName & "..SATKART WITH(NOLOCK) where SATKOD>@gecerliKod ORDER BY SATKOD ASC"
                ElseIf e.Item.Name = btnOnceki.Name Then
                    Komut.CommandText = "select TOP 1 SATKOD from " & ObredexCommon.Islemler.SirketName & "..SATKART WITH(NOLOCK) where SATKOD<@gecerliKod ORDER BY SATKOD DESC"
                ElseIf e.Item.Name = btnIlk.Name Then
                    Komut.CommandText = "select TOP 1 SATKOD from " & ObredexCommon.Islemler.SirketName & "..SATKART WITH(NOLOCK) ORDER BY SATKOD ASC"
                ElseIf e.Item.Name = btnSon.Name Then
                    Komut.CommandText = "select TOP 1 SATKOD from " & ObredexCommon.Islemler.SirketName & "..SATKART WITH(NOLOCK) ORDER BY SATKOD DESC"
                End If
            End If

            Dim okuyucu As SqlClient.SqlDataReader = Komut.ExecuteReader

            If modul = Moduller.Satislar Then 'satışlar modülü ise
                If okuyucu.Read = True Then
                    Kod = okuyucu.Item("CARKOD").ToString.Trim
                End If

            ElseIf modul = Moduller.Crm Then 'crm modülü ise 
                If okuyucu.Read = True Then
                    Kod = okuyucu.Item("SATKOD").ToString.Trim
                End If

            End If

            ' The reader is closed before the connection is reused, because by default a
            ' connection allows only one open reader.
            okuyucu.Close()
            Komut.Parameters.Clear()
            ' An empty Kod means no row matched, for example "Sonraki" on the last card, so the
            ' current card stays on screen.
            If Kod = "" Then
                Msg.Mesaj("Cari Kartı Bulunamadı ...", True)
                Exit Sub
            End If

            ' The code that was found is handed to Eski_carkart, which loads that card.
            Eski_carkart(Kod)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Checks that a newly entered code is not already in use, for sales and CRM new cards only.
    ''' kodKontrolEdiliyor stops the handler from re-entering while the message box or the Focus
    ''' call below moves focus away again. The check uses its own short-lived connection, so the
    ''' shared Baglan and Komut are left alone. KayitliKartUnvani returns Nothing when the code is
    ''' free and the saved title when it is taken.
    ''' </summary>
    Private Sub txtsatkod_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtsatkod.Leave
        If kodKontrolEdiliyor OrElse Not YeniKartMi() OrElse txtsatkod.Text.Trim = "" Then Exit Sub
        If modul <> Moduller.Satislar AndAlso modul <> Moduller.Crm Then Exit Sub
        kodKontrolEdiliyor = True
        Try
            Dim kayitliUnvan As String

            ' The Using block closes this connection even if the lookup throws.
            Using con As New SqlConnection(kartBaglantiMetni)
                con.Open()

                kayitliUnvan = KayitliKartUnvani(con, txtsatkod.Text.Trim, Nothing)
            End Using

            If kayitliUnvan IsNot Nothing Then
                Msg.Mesaj("Bu kod zaten kullanılıyor: " & txtsatkod.Text.Trim & vbNewLine & _
                          "Kayıtlı ünvan: " & kayitliUnvan & vbNewLine & _
                          "Yeni kart için farklı bir kod giriniz veya kod butonundan sonraki boş kodu alınız." & vbNewLine & _
                          "Mevcut kartı düzenlemek için kart listesinden açınız.", True)
                ' On a duplicate, focus returns to the field with its text selected, so the user
                ' can type a new code straight over it.
                txtsatkod.Focus()
                txtsatkod.SelectAll()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        Finally
            ' The flag is reset in Finally, so an error cannot leave the check disabled.
            kodKontrolEdiliyor = False
        End Try
    End Sub
    ''' <summary>
    ''' Any listed editor changing, including programmatic assignments, marks the card as having
    ''' unsaved changes. Editors not in this list, such as chkodemesekli, the grids, the logo and
    ''' the black-list checkbox, do not set Bekle. Code that fills the form must therefore clear
    ''' Bekle after its last assignment.
    ''' </summary>
    Private Sub txtsatkod_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtsatozkod5.TextChanged,
                                                                                        txtcarsektorgrupkodu.TextChanged,
                                                                                        txtsatozkod4.TextChanged,
                                                                                        txtsatozkod2.TextChanged,
                                                                                        txtcarbolgegrupkodu.TextChanged,
                                                                                        txtsatozkod3.TextChanged,
                                                                                        txtsatozkod1.TextChanged,
                                                                                        txtsatasgrupkodu.TextChanged,
                                                                                        txtcargrup.TextChanged,
                                                                                        txtpotcalflag.TextChanged,
                                                                                        txtsatkarauyari.TextChanged,
                                                                                        txtsatuyari.TextChanged,
                                                                                        txtsatsevno.TextChanged,
                                                                                        txtsataciklama3.TextChanged,
                                                                                        txtsataciklama5.TextChanged,
                                                                                        txtsataciklama2.TextChanged,
                                                                                        txtsataciklama4.TextChanged,
                                                                                        txtsataciklama1.TextChanged,
                                                                                        txtsatrisklimit.TextChanged,
                                                                                        txtsatkredilimit.TextChanged,
                                                                                        txtodemesekli.TextChanged,
                                                                                        txtteminat.TextChanged,
                                                                                        txtSatIskYuz.TextChanged,
                                                                                        txtSatFiyListesi.TextChanged,
                                                                                        txtSatSatisFiyNo.TextChanged,
                                                                                        txtSatAlisFiyNo.TextChanged,
                                                                                        txtSatDovTur.TextChanged,
                                                                                        txtSatDovKod.TextChanged,
                                                                                        txtodemenotu.TextChanged,
                                                                                        txtteslimat.TextChanged,
                                                                                        txtGonderimSekli.TextChanged,
                                                                                        txtEFatDonemTip.TextChanged,
                                                                                        txtSenaryoTipi.TextChanged,
                                                                                        txtUygulamaTipi.TextChanged,
                                                                                        txtFirmaTipi.TextChanged,
                                                                                        txtodemegun.TextChanged,
                                                                                        txtsatkod.TextChanged,
                                                                                        txtsatvergidaire.TextChanged,
                                                                                        txtsattcno.TextChanged,
                                                                                        txtsatvergino.TextChanged,
                                                                                        txtsatunvan2.TextChanged,
                                                                                        txtsatunvan.TextChanged,
                                                                                        txtsatyetkili.TextChanged,
                                                                                        txtOzelKartNo.TextChanged,
                                                                                        txtekchar1.TextChanged,
                                                                                        txtmuhkodu.TextChanged,
                                                                                        txtsatunvan3.TextChanged,
                                                                                        txtsatyetkili3.TextChanged,
                                                                                        txtsatyetkili2.TextChanged,
                                                                                        txtEIrsGecTar.TextChanged,
                                                                                        txtIrsEPosta.TextChanged,
                                                                                        txtEFatGecTar.TextChanged,
                                                                                        txtFatEPosta.TextChanged
        Try
            Bekle = True

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles the two buttons of the supply grid's stock code editor. Index 0 opens the stock list
    ''' in selection mode and writes the chosen code into the focused supply row. Index 1 opens the
    ''' stock card for the focused row's code on its tabBaglantilar page.
    ''' </summary>
    Private Sub secStkKod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secStkKod.ButtonClick
        Try
            If e.Button.Index = 0 Then
                'secme butonuna tıklayınca yapilacak islemler
                Dim form As New ObredexStokForms.FrmListStk(True)
                ' Only an OK result writes a value, and the first selected result is used.
                If form.ShowDialog() = DialogResult.OK Then
                    'sec butonuna basılınca form kapatılır ve Stkkod a result[0] degeri aktarılır 
                    gridViewTedarik.SetFocusedRowCellValue("STKTEDSTKKOD", form.Result(0).StkKod)
                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' explicitly here.
                form.Dispose()
            ElseIf e.Button.Index = 1 Then
                'gitbutonuna basılınca (seçme butonunun yanındaki buton)yapılcak islemler.
                If gridViewTedarik.GetFocusedRowCellValue("STKTEDSTKKOD").ToString.Trim <> "" Then ' stok kart kodu varsa ..

                    ' A DBNull cell turns into "" through ToString, so the check above sends empty
                    ' new rows to the "not found" message.
                    Dim stkkod As String = gridViewTedarik.GetFocusedRowCellValue("STKTEDSTKKOD").ToString.Trim 'stok kod olusturduk    
                    Dim form As ObredexStokForms.FrmStkKart = New ObredexStokForms.FrmStkKart  'cari kart formundan çağrı yapılıyor.
                    ' The stock card is loaded before the dialog opens, so it appears already
                    ' showing that stock.
                    form.Eski_stok(stkkod)
                    form.tabStkkart.SelectedTabPage = form.tabBaglantilar 'gidilen stk kartının açılışta hangi sekmede açılacağının belirlenmesi
                    form.ShowDialog() ' form gösterilir.
                    form.Dispose()
                Else
                    Msg.Mesaj("Stok Kartı Bulunamadı ...", True)
                End If
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the currency code from the first result of the currency list dialog. Because this
    ''' writes Text, TextChanged marks the card as changed.
    ''' </summary>
    Private Sub txtSatDovKod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSatDovKod.ButtonClick
        Try
            Dim liste As New ObredexForms.FrmListDovizKod
            If liste.ShowDialog = DialogResult.OK Then txtSatDovKod.Text = liste.Result(0).DovKod
            liste.Dispose()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for the currency type: only an OK result copies DovTurKod into the field.
    ''' </summary>
    Private Sub txtSatDovTur_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSatDovTur.ButtonClick
        Try
            Dim liste As New ObredexForms.FrmListDovizTur
            If liste.ShowDialog = DialogResult.OK Then txtSatDovTur.Text = liste.Result(0).DovTurKod
            liste.Dispose()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the FiyNo of the chosen price list into txtSatFiyListesi when the dialog returns OK.
    ''' </summary>
    Private Sub txtSatFiyListesi_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSatFiyListesi.ButtonClick
        Try
            Dim liste As New ObredexForms.FrmListCarFiyat
            If liste.ShowDialog = DialogResult.OK Then txtSatFiyListesi.Text = liste.Result(0).FiyNo
            liste.Dispose()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the purchase price number from the stock price type list. Cancelling leaves the field
    ''' as it was.
    ''' </summary>
    Private Sub txtSatAlisFiyNo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSatAlisFiyNo.ButtonClick
        Try
            Dim liste As New ObredexForms.FrmListStkFiyatTip
            If liste.ShowDialog = DialogResult.OK Then txtSatAlisFiyNo.Text = liste.Result(0).FiyNo
            liste.Dispose()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

#End Region

End Class
