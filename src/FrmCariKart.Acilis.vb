' Sets up a card form that shows either a current account or a potential customer or supplier. The
' constructor builds the editors, picks the title and code label from the module and the pot type,
' hides module tabs for new cards and fills the address-choice lookups. The Load handler then
' loads the field titles, restores each grid's saved layout, fills the user lookups and type
' repositories, and refills the payment list while keeping the payment type already set. Every
' loader closes Baglan if it is open, opens it, reads and closes it again, so none depends on the
' connection state another one leaves behind.
Imports DevExpress.XtraEditors
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.ViewInfo
Imports ObredexCommon.Obredex

Partial Public Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' These editors are Public WithEvents, so other code can reach them and Handles clauses
    ''' anywhere in the partial class can bind to their events.
    ''' </summary>
    Public WithEvents txtsatunvan2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtsatunvan As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtsatyetkili As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtOzelKartNo As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtekchar1 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtmuhkodu As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtsatunvan3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtsatyetkili3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtsatyetkili2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtEIrsGecTar As DevExpress.XtraEditors.DateEdit
    Public WithEvents txtIrsEPosta As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtEFatGecTar As DevExpress.XtraEditors.DateEdit
    Public WithEvents txtFatEPosta As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' Every Catch block in this file reports the exception through Msg.Hata and does not rethrow,
    ''' so a failing step leaves the form open and partly filled.
    ''' </summary>
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    ''' <summary>
    ''' This is a separate connection built from the shared command's connection string, so opening
    ''' and closing it does not touch ObredexCommon.Islemler.Command.
    ''' </summary>
    Dim Baglan As New SqlConnection(ObredexCommon.Islemler.Command.Connection.ConnectionString)
    ''' <summary>
    ''' Field initializers run in declaration order, so Baglan must be declared above this line and
    ''' above bolge, which both read it.
    ''' </summary>
    Dim kartBaglantiMetni As String = Baglan.ConnectionString
    ''' <summary>
    ''' The user code is read once, when the form is created.
    ''' </summary>
    Dim KulKod As Integer = ObredexCommon.Islemler.KulKod
    Dim Potkart As Boolean = False
    Dim Komut As New SqlCommand
    ''' <summary>
    ''' The Load handler clears this flag as its last step, after all lookup lists have been filled.
    ''' </summary>
    Dim Bekle As Boolean = False
    Dim Gib As Boolean = False
    Dim Yetki As New ObredexCommon.Obredex.Yetki.Controls(ObredexCommon.Islemler.KulInfo.KULYETKIKOD, ObredexCommon.Islemler.Command)
    Dim PotTypeStr As String = ""
    ''' <summary>
    ''' bolge gets the same connection object that the loaders below open and close.
    ''' </summary>
    Dim bolge As New ObredexCommon.Obredex.Data.Eta.Repository.BolgeDoldur(Baglan, ObredexCommon.Islemler.MasterName, "", "")
    Dim imagechange As Boolean = False
    Dim kodKontrolEdiliyor As Boolean = False
    Dim Kisit As New ObredexCommon.Obredex.Kisit.Controls(ObredexCommon.Islemler.KulInfo.KULKISITKOD, ObredexCommon.Islemler.Command)
    Dim con As New ObredexCommon.Obredex.Convert
    Dim General As New ObredexCommon.Obredex.Data.Eta.Genel(ObredexCommon.Islemler.Command)
    Dim FirmaKod As Integer = 0

    Dim MUHKONTSTR As String = ""


    ''' <summary>
    ''' InitializeComponent must run first, because every later step touches designer-created
    ''' controls.
    ''' </summary>
    Sub New(_modul As ObredexCommon.Obredex.Enums.Moduller, myPotType As PotType)
        Try
            InitializeComponent()
            ' The second button of the code editor gets a plain tooltip instead of a SuperTip, and
            ' the gray hint stays visible on an empty field even while it has focus.
            txtsatkod.Properties.Buttons(1).SuperTip = Nothing
            txtsatkod.Properties.Buttons(1).ToolTip = "Sonraki boş kodu otomatik getir"
            txtsatkod.Properties.NullValuePrompt = "Sarı buton: sonraki boş kod"
            txtsatkod.Properties.NullValuePromptShowForEmptyValue = True
            txtsatkod.Properties.ShowNullValuePromptWhenFocused = True
            txtsatkod.Properties.NullValuePromptForeColor = SystemColors.GrayText
            ' This runs while txtdurum still holds whatever text the designer gave it, so which
            ' tabs are hidden depends on that text at this point.
            LisansDenetleme()
            modul = _modul
            ' myPotType is used only for the Potansiyel module. For example, Musteri gives the
            ' title "Potansiyel Müşteri Kartı", and any other pot type gives "Tedarikçi". Modules
            ' other than Potansiyel and Cari keep the designer title.
            If modul = ObredexCommon.Obredex.Enums.Moduller.Potansiyel Then
                _PotType = myPotType
                If _PotType = PotType.Musteri Then
                    PotTypeStr = "Müşteri"
                Else
                    PotTypeStr = "Tedarikçi"
                End If
                Me.Text = "Potansiyel " & PotTypeStr & " Kartı"
                LabelControl1.Text = PotTypeStr & " Kodu"
            ElseIf modul = ObredexCommon.Obredex.Enums.Moduller.Cari Then
                Me.Text = "Cari Kartı"
                LabelControl1.Text = "Cari Kodu"
            End If

            Me.XtraUserControl11.Parameters(Me.gridViewTedarik)

            Me.txtsatkod.Focus()
            AdresSecimiGetir()

            ' The repository receives txtteslimat and is not kept after the constructor returns.
            Dim _Types As New ObredexCommon.Obredex.Data.PrileZo.Repository.TeslimatTip(ObredexCommon.Islemler.Command, Me.txtteslimat)

            ' The three supplier quantity columns get the quantity digit setting and no editor
            ' button.
            ObredexCommon.Obredex.Editors.HaneBoy.Column(Me.colSTKTEDGUN, ObredexCommon.Islemler.HaneBoy.Miktar, ObredexCommon.Obredex.Editors.HaneBoy.ButtonType.Yok)
            ObredexCommon.Obredex.Editors.HaneBoy.Column(Me.colSTKTEDSIPMAXMIKTAR, ObredexCommon.Islemler.HaneBoy.Miktar, ObredexCommon.Obredex.Editors.HaneBoy.ButtonType.Yok)
            ObredexCommon.Obredex.Editors.HaneBoy.Column(Me.colSTKTEDSIPMINMIKTAR, ObredexCommon.Islemler.HaneBoy.Miktar, ObredexCommon.Obredex.Editors.HaneBoy.ButtonType.Yok)

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub


    ''' <summary>
    ''' The status text must match one of the three new-card texts exactly for the tabs to be
    ''' hidden. Otherwise each tab follows its module flag in Config(0), and the offer tab shows if
    ''' either offer module is on.
    ''' </summary>
    Sub LisansDenetleme()
        Try
            If txtdurum.Text = "Yeni Cari Kartı" Or txtdurum.Text = "Yeni Potansiyel Müşteri Adayı" Or txtdurum.Text = "Yeni Potansiyel Tedarikçi Adayı" Then
                tabAktivite.PageVisible = False
                tabSiparis.PageVisible = False
                tabServis.PageVisible = False
                tabSevkiyat.PageVisible = False
                tabTeklif.PageVisible = False
                btnYeniCariFatura.Enabled = False
            Else
                tabAktivite.PageVisible = ObredexCommon.Islemler.Config(0).MdlCrm
                tabSiparis.PageVisible = ObredexCommon.Islemler.Config(0).MdlSiparis
                tabServis.PageVisible = ObredexCommon.Islemler.Config(0).MdlSatisSonrasiDestek
                tabSevkiyat.PageVisible = ObredexCommon.Islemler.Config(0).MdlIrsaliye
                tabTeklif.PageVisible = (ObredexCommon.Islemler.Config(0).MdlObredexTeklif OrElse ObredexCommon.Islemler.Config(0).MdlTeklif)
                btnYeniCariFatura.Enabled = ObredexCommon.Islemler.Config(0).MdlFatura
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Makes two title queries. The first fills the five special-code labels and the second fills
    ''' the five description labels, with Saha1 to Saha5 mapped to labels 1 to 5 in order.
    ''' </summary>
    Sub BaslikGetir()
        Try

            Dim _Titles As New ObredexCommon.Obredex.Data.Eta.Titles(ObredexCommon.Islemler.Command, Enums.Moduller.Cari)
            Dim _Res As ObredexCommon.Obredex.Data.Eta.Titles.IResult = _Titles.Islem(ObredexCommon.Obredex.Data.Eta.Titles.[Type].OzelKod) 'ozel Kod ile doldurduk

            lblozkod1.Text = _Res.Saha1
            lblozkod2.Text = _Res.Saha2
            lblozkod3.Text = _Res.Saha3
            lblozkod4.Text = _Res.Saha4
            lblozkod5.Text = _Res.Saha5

            _Res = _Titles.Islem(ObredexCommon.Obredex.Data.Eta.Titles.[Type].Aciklama)

            lblacik1.Text = _Res.Saha1
            lblacik2.Text = _Res.Saha2
            lblacik3.Text = _Res.Saha3
            lblacik4.Text = _Res.Saha4
            lblacik5.Text = _Res.Saha5

        Catch ex As Exception
            Msg.Hata(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Each grid is wrapped by the Grid helper and then has its layout restored under this form's
    ''' name for the current user.
    ''' </summary>
    Private Sub frm_potkart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            BaslikGetir()
            Dim Restore As New ObredexCommon.Obredex.Editors.SaveRestore(ObredexCommon.Islemler.LayoutPath, ObredexCommon.Islemler.KulKod)

            Me.txtdoktip.EditValue = 0

            ' The column is also removed from the customization form, so the user cannot show it
            ' again.
            Me.GridColumn8.Visible = False
            Me.GridColumn8.OptionsColumn.ShowInCustomizationForm = False

            Me.txtsatkod.Focus()

            ' The address grid is only wrapped and restored; it gets no list settings.
            Dim gridAdress As New ObredexCommon.Obredex.Views.Grid(GridViewAdresler)
            Restore.EventObject(Me.GridViewAdresler, MyBase.Name)

            Dim gridSiparis As New ObredexCommon.Obredex.Views.Grid(GridViewSiparis)
            Restore.EventObject(Me.GridViewSiparis, MyBase.Name)
            gridSiparis.ListeAyar(50, True)


            Dim gridHesapDokumu As New ObredexCommon.Obredex.Views.Grid(GridViewHesapDokumu)
            Restore.EventObject(Me.GridViewHesapDokumu, MyBase.Name)
            gridHesapDokumu.ListeAyar(50, True)
            ' The footer menu is disabled together with the footer, so the user cannot turn the
            ' footer back on.
            GridViewHesapDokumu.OptionsView.ShowFooter = False
            GridViewHesapDokumu.OptionsMenu.EnableFooterMenu = False


            Dim gridAktivite As New ObredexCommon.Obredex.Views.Grid(GridViewAktivite)
            Restore.EventObject(Me.GridViewAktivite, MyBase.Name)
            gridAktivite.ListeAyar(50, True)

            Dim gridSevkiyat As New ObredexCommon.Obredex.Views.Grid(GridViewSevkiyat)
            Restore.EventObject(Me.GridViewSevkiyat, MyBase.Name)
            gridSevkiyat.ListeAyar(50, True)

            Dim gridTeknikNot As New ObredexCommon.Obredex.Views.Grid(GridViewTeknikNot)
            Restore.EventObject(Me.GridViewTeknikNot, MyBase.Name)
            ' The technical-note grid gets only the row indicator, and the supplier grid uses
            ' VeriListeAyar instead of ListeAyar.
            gridTeknikNot.Indicator(50)

            Dim gridTeklif As New ObredexCommon.Obredex.Views.Grid(GridViewTeklif)
            Restore.EventObject(Me.GridViewTeklif, MyBase.Name)
            gridTeklif.ListeAyar(50, True)

            Dim gridServis As New ObredexCommon.Obredex.Views.Grid(GridViewServis)
            Restore.EventObject(Me.GridViewServis, MyBase.Name)
            gridServis.ListeAyar(50, True)


            Dim gridTedarik As New ObredexCommon.Obredex.Views.Grid(Me.gridViewTedarik)
            Restore.EventObject(Me.gridViewTedarik, MyBase.Name)
            gridTedarik.VeriListeAyar(50)

            GetirKullanici()

            ' These repositories are built only for what they do to the editors passed in; none is
            ' kept.
            Dim FirmaTip As New ObredexCommon.Obredex.Data.Eta.Repository.MusteriTipi(Me.txtFirmaTipi)
            Dim UygulamaTip As New ObredexCommon.Obredex.Data.Eta.Repository.UygulamaTipi(Me.txtUygulamaTipi)
            Dim SenaryoTip As New ObredexCommon.Obredex.Data.Eta.Repository.SenaryoTipi(Me.txtSenaryoTipi)
            Dim DigerDonem As New ObredexCommon.Obredex.Data.Eta.Repository.DigerDonem(Me.txtEFatDonemTip)
            Dim GonderiSekli As New ObredexCommon.Obredex.Data.Eta.Repository.GonderiSekliTipi(Me.txtGonderimSekli)

            ' The callers fill the card before showing it, so the payment type they set is put
            ' back after the list is refilled, and filling the lists is no change to the card.
            Dim odemeSekli = txtodemesekli.Text
            OdemeGetir()
            txtodemesekli.Text = odemeSekli
            Bekle = False

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Loads every user from the master database's user table into one DataTable. If Fill throws,
    ''' the connection stays open until the next loader closes it before opening.
    ''' </summary>
    Sub GetirKullanici()

        Try

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan

            ' The table name is qualified with the master database name and the default schema.
            ' NOLOCK lets the read return uncommitted rows.
            cmd.CommandText = "SELECT KULKOD,KULADI FROM " & ObredexCommon.Islemler.MasterName & "..TKULDETAY WITH(NOLOCK)"
            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)

            secKullanici.DataSource = dt
            secKullanici.ValueMember = "KULKOD"
            secKullanici.DisplayMember = "KULADI"

            ' Both user lookups are bound to the same DataTable instance, so they share its rows.
            secTeknikKullanici.DataSource = dt
            secTeknikKullanici.ValueMember = "KULKOD"
            secTeknikKullanici.DisplayMember = "KULADI"

            If Baglan.State = ConnectionState.Open Then Baglan.Close()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Lists the address-choice titles for the Cari module under subject 41, ordered by item
    ''' number. Each title is shown as number and code, for example item 3 with code MERKEZ shows
    ''' "3-MERKEZ".
    ''' </summary>
    Sub AdresSecimiGetir()
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            ' The company database name and the module value are concatenated directly into the
            ' SQL text.
            cmd.CommandText = "select BASITEMNO,CAST(BASITEMNO AS VARCHAR) + '-' + BASKOD AS  BASKOD from " & ObredexCommon.Islemler.SirketName & "..BASLIKTAN WHERE  BASMODUL='" & ObredexCommon.Obredex.Enums.Moduller.Cari & "' AND BASKONU=41 ORDER BY BASITEMNO"
            Dim dtAdresSecimi As New DataTable
            Dim daAdresSecimi As New SqlDataAdapter(cmd)
            daAdresSecimi.Fill(dtAdresSecimi)
            ' The connection is closed before binding, because the filled DataTable no longer
            ' needs it.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()


            txtcaryazisma.Properties.DataSource = dtAdresSecimi
            txtcaryazisma.Properties.ValueMember = "BASITEMNO"
            txtcaryazisma.Properties.DisplayMember = "BASKOD"

            ' The invoice and waybill address editors share the correspondence editor's DataTable
            ' and members, so all three offer the same choices.
            txtcarfatura.Properties.DataSource = txtcaryazisma.Properties.DataSource
            txtcarfatura.Properties.ValueMember = txtcaryazisma.Properties.ValueMember
            txtcarfatura.Properties.DisplayMember = txtcaryazisma.Properties.DisplayMember

            txtcarirs.Properties.DataSource = txtcaryazisma.Properties.DataSource
            txtcarirs.Properties.ValueMember = txtcaryazisma.Properties.ValueMember
            txtcarirs.Properties.DisplayMember = txtcaryazisma.Properties.DisplayMember

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub


End Class
