Partial Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim WindowsUIButtonImageOptions1 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim WindowsUIButtonImageOptions2 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim WindowsUIButtonImageOptions3 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions10 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject37 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject38 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject39 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject40 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject41 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject42 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject43 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject44 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions12 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject45 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject46 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject47 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject48 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.sol = New DevExpress.XtraEditors.PanelControl()
        Me.sag = New DevExpress.XtraEditors.PanelControl()
        Me.alt = New DevExpress.XtraEditors.PanelControl()
        Me.ust = New DevExpress.XtraEditors.PanelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatkod = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtdurum = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatunvan = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatunvan2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatunvan3 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatyetkili = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatyetkili2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatyetkili3 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatvergidaire = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatvergino = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsattcno = New DevExpress.XtraEditors.TextEdit()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabIletisim = New DevExpress.XtraTab.XtraTabPage()
        Me.tabGenelBilgiler = New DevExpress.XtraTab.XtraTabPage()
        Me.tabKontrolBilgileri = New DevExpress.XtraTab.XtraTabPage()
        Me.tabBaglantiBilgileri = New DevExpress.XtraTab.XtraTabPage()
        Me.tabAktivite = New DevExpress.XtraTab.XtraTabPage()
        Me.tabDetay = New DevExpress.XtraTab.XtraTabPage()
        Me.tabDokuman = New DevExpress.XtraTab.XtraTabPage()
        Me.tabTeknikNotlar = New DevExpress.XtraTab.XtraTabPage()
        Me.tabTedarikBilgileri = New DevExpress.XtraTab.XtraTabPage()
        Me.tabHesapDokumu = New DevExpress.XtraTab.XtraTabPage()
        Me.tabSiparis = New DevExpress.XtraTab.XtraTabPage()
        Me.tabSevkiyat = New DevExpress.XtraTab.XtraTabPage()
        Me.tabTeklif = New DevExpress.XtraTab.XtraTabPage()
        Me.tabServis = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcaryazisma = New DevExpress.XtraEditors.LookUpEdit()
        Me.lblFatura = New DevExpress.XtraEditors.LabelControl()
        Me.txtcarfatura = New DevExpress.XtraEditors.LookUpEdit()
        Me.lblSevk = New DevExpress.XtraEditors.LabelControl()
        Me.txtcarirs = New DevExpress.XtraEditors.LookUpEdit()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.lblozkod1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatozkod1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblozkod2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatozkod2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblozkod3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatozkod3 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblozkod4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatozkod4 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblozkod5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatozkod5 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtsatasgrupkodu = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtcarsektorgrupkodu = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtcarbolgegrupkodu = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtcargrup = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.lblacik1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsataciklama1 = New DevExpress.XtraEditors.TextEdit()
        Me.lblacik2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsataciklama2 = New DevExpress.XtraEditors.TextEdit()
        Me.lblacik3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsataciklama3 = New DevExpress.XtraEditors.TextEdit()
        Me.lblacik4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsataciklama4 = New DevExpress.XtraEditors.TextEdit()
        Me.lblacik5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsataciklama5 = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtodemesekli = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtodemegun = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.txtteslimat = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.chkodemesekli = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.txtodemenotu = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.txtlogo = New DevExpress.XtraEditors.PictureEdit()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.chksatkaraliste = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl12 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatkredilimit = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatrisklimit = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtteminat = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatsevno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatuyari = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtpotcalflag = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtsatkarauyari = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl13 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFirmaTipi = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtUygulamaTipi = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSenaryoTipi = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFatEPosta = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEFatGecTar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIrsEPosta = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEIrsGecTar = New DevExpress.XtraEditors.DateEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEFatDonemTip = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGonderimSekli = New DevExpress.XtraEditors.LookUpEdit()
        Me.GroupControl14 = New DevExpress.XtraEditors.GroupControl()
        Me.chkIlkNumuneKontrolu = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmuhkodu = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.txtekchar1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOzelKartNo = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSatFiyListesi = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSatSatisFiyNo = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSatAlisFiyNo = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSatDovKod = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSatDovTur = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSatIskYuz = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtyol = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtdoktip = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtdokacik = New DevExpress.XtraEditors.MemoEdit()
        Me.txtdokid = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.WindowsUIButtonPanel1 = New DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel()
        Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl15 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.txtborc = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.txtalacak = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.txtbakiye = New DevExpress.XtraEditors.TextEdit()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl11 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl16 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl17 = New DevExpress.XtraEditors.GroupControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.UserListHarPar = New ObredexServicesForms.userListHarPar()
        Me.XtraUserControl11 = New ObredexComponents.XtraUserControl1()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewAdresler = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDokumanListesi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn36 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn37 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn38 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl6 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewAktivite = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn39 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn40 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn41 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn42 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn43 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn44 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn45 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn46 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn47 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn48 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn49 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn50 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn51 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn52 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn53 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn54 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn55 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn56 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn57 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn58 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn59 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn60 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn61 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl5 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewHesapDokumu = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn62 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn63 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn64 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn65 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn66 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn67 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn68 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn69 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn70 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn71 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn72 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn73 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn74 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn75 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHesapBakiye = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHesapDovizKodu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHesapDovizTuru = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHesapDovizKuru = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHesapDovizTutari = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHesapDovizBorc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHesapDovizAlacak = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHesapDovizBakiye = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn76 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn77 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn78 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn80 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl3 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewSiparis = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn81 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn82 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn83 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn84 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn85 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn86 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn87 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn88 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn89 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn90 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSIPHARFIYAT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSIPHARTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSIPHARDOVKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSIPHARDOVFIYAT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSIPHARDOVTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSIPHARDOVKUR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSIPHARKDVYUZ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSIPHARKDVTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSIPHARTOPLAMTUT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn91 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn92 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn93 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn94 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl8 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewSevkiyat = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView9 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn95 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn96 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn97 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn98 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn99 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn100 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn101 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn102 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn103 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl4 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewTeklif = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTEKFISTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISEVRAKNO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISTESLIMATTURU = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn104 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn105 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKHARSTKKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKHARSTKCINS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKHARMIKTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKHARSTKBRM = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKHARFIYAT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKHARTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKHARKDVTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl9 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewServis = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn106 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn107 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn108 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn109 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn110 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn111 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn112 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn115 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn116 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn117 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn118 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn119 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl7 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewTeknikNot = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn113 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn114 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAREKLEYEN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAREKLEMETAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARGUNCELLEYEN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARGUNCELLEMETAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn120 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn121 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridTedarik = New DevExpress.XtraGrid.GridControl()
        Me.gridViewTedarik = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn32 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn79 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKTEDGUN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKTEDSIPMINMIKTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKTEDSIPMAXMIKTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.seculke = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.secil = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.secilce = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.secStkKod = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.secKullanici = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.secTeknikKullanici = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.secmodul = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.secGCFlagMuh = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.secDurum = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.temsilci = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.kategori = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.comboUlke = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.comboIl = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.comboIlce = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.secbolum = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.secnot = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.RepositoryItemMemoEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.RepositoryItemToggleSwitch1 = New DevExpress.XtraEditors.Repository.RepositoryItemToggleSwitch()
        Me.secGaranti = New DevExpress.XtraEditors.Repository.RepositoryItemToggleSwitch()
        Me.BarManager2 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.btnKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKaydetYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnList = New DevExpress.XtraBars.BarButtonItem()
        Me.btnIlk = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOnceki = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSonraki = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSon = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKayitBilgisi = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.txtFirma = New DevExpress.XtraBars.BarHeaderItem()
        Me.btnCariEkstre = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNitelikliHaleGetir = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem()
        Me.btnFotoEkle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFotoKaldir = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAdresDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYeniTeknikNot = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTeknikNotDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTeknikNotYenile = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTeknikNotDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem25 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem26 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem27 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem28 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem29 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem30 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem31 = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar5 = New DevExpress.XtraBars.Bar()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.Bar6 = New DevExpress.XtraBars.Bar()
        Me.Bar10 = New DevExpress.XtraBars.Bar()
        Me.Bar4 = New DevExpress.XtraBars.Bar()
        Me.Bar7 = New DevExpress.XtraBars.Bar()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.StandaloneBarDockControl4 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.StandaloneBarDockControl2 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.btnAktiviteYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAktiviteDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAktiviteYenile = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAktiviteDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar9 = New DevExpress.XtraBars.Bar()
        Me.Bar8 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.StandaloneBarDockControl5 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.BarManager3 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.BarHeaderItem1 = New DevExpress.XtraBars.BarHeaderItem()
        Me.btnYeniCariFis = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYeniCariFatura = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHareketDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEntegreHareketDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHareketYenile = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHareketDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem6 = New DevExpress.XtraBars.BarSubItem()
        Me.btnSatisSiparisiAcma = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSatisSiparisiKapama = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem7 = New DevExpress.XtraBars.BarSubItem()
        Me.btnAlisSiparisiAcma = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAlisSiparisiKapama = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSiparisDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSiparisYenile = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSiparisDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar12 = New DevExpress.XtraBars.Bar()
        Me.Bar11 = New DevExpress.XtraBars.Bar()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.Bar13 = New DevExpress.XtraBars.Bar()
        Me.BarDockControl5 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl6 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl7 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl8 = New DevExpress.XtraBars.BarDockControl()
        Me.StandaloneBarDockControl1 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.StandaloneBarDockControl3 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.BarManager4 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.btnYeniTeklif = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTeklifDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTeklifYenile = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTeklifDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYeniServis = New DevExpress.XtraBars.BarButtonItem()
        Me.btnServisDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnServisYenile = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem5 = New DevExpress.XtraBars.BarSubItem()
        Me.btnServisTeklifi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnServisDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar14 = New DevExpress.XtraBars.Bar()
        Me.Bar15 = New DevExpress.XtraBars.Bar()
        Me.Bar17 = New DevExpress.XtraBars.Bar()
        Me.Bar16 = New DevExpress.XtraBars.Bar()
        Me.BarDockControl9 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl10 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl11 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl12 = New DevExpress.XtraBars.BarDockControl()
        Me.StandaloneBarDockControl7 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.StandaloneBarDockControl8 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.BarManager5 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.btnYeniIrsaliye = New DevExpress.XtraBars.BarButtonItem()
        Me.btnIrsaliyeDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnIrsaliyeYenie = New DevExpress.XtraBars.BarButtonItem()
        Me.btnIrsaliyeDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar19 = New DevExpress.XtraBars.Bar()
        Me.Bar18 = New DevExpress.XtraBars.Bar()
        Me.BarDockControl13 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl14 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl15 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl16 = New DevExpress.XtraBars.BarDockControl()
        Me.StandaloneBarDockControl9 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.MvvmContext1 = New DevExpress.Utils.MVVM.MVVMContext(Me.components)
        CType(Me.sol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.alt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatkod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtdurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatunvan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatunvan2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatunvan3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatyetkili.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatyetkili2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatyetkili3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatvergidaire.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatvergino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsattcno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcaryazisma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfatura.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarirs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatozkod1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatozkod2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatozkod3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatozkod4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatozkod5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatasgrupkodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarsektorgrupkodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarbolgegrupkodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcargrup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsataciklama1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsataciklama2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsataciklama3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsataciklama4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsataciklama5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtodemesekli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtodemegun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtteslimat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkodemesekli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtodemenotu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chksatkaraliste.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatkredilimit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatrisklimit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtteminat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatsevno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatuyari.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtpotcalflag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsatkarauyari.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirmaTipi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUygulamaTipi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSenaryoTipi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatEPosta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEFatGecTar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEFatGecTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsEPosta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEIrsGecTar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEIrsGecTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEFatDonemTip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGonderimSekli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIlkNumuneKontrolu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmuhkodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtekchar1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzelKartNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSatFiyListesi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSatSatisFiyNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSatAlisFiyNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSatDovKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSatDovTur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSatIskYuz.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtyol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtdoktip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtdokacik.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtdokid.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtborc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtalacak.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtbakiye.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewAdresler, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDokumanListesi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewAktivite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewHesapDokumu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSiparis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSevkiyat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTeklif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewServis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTeknikNot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTedarik, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewTedarik, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seculke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secilce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secStkKod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secKullanici, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secTeknikKullanici, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secmodul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secGCFlagMuh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secDurum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.temsilci, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kategori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboUlke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboIl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboIlce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secbolum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sol.SuspendLayout()
        Me.sag.SuspendLayout()
        Me.alt.SuspendLayout()
        Me.ust.SuspendLayout()
        Me.GroupControl2.SuspendLayout()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabIletisim.SuspendLayout()
        Me.tabGenelBilgiler.SuspendLayout()
        Me.tabKontrolBilgileri.SuspendLayout()
        Me.tabBaglantiBilgileri.SuspendLayout()
        Me.tabAktivite.SuspendLayout()
        Me.tabDetay.SuspendLayout()
        Me.tabDokuman.SuspendLayout()
        Me.tabTeknikNotlar.SuspendLayout()
        Me.tabTedarikBilgileri.SuspendLayout()
        Me.tabHesapDokumu.SuspendLayout()
        Me.tabSiparis.SuspendLayout()
        Me.tabSevkiyat.SuspendLayout()
        Me.tabTeklif.SuspendLayout()
        Me.tabServis.SuspendLayout()
        Me.GroupControl1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupControl5.SuspendLayout()
        Me.GroupControl7.SuspendLayout()
        Me.GroupControl6.SuspendLayout()
        Me.PanelControl1.SuspendLayout()
        Me.PanelControl3.SuspendLayout()
        Me.GroupControl12.SuspendLayout()
        Me.GroupControl13.SuspendLayout()
        Me.GroupControl14.SuspendLayout()
        Me.GroupControl10.SuspendLayout()
        Me.GroupControl9.SuspendLayout()
        Me.GroupControl3.SuspendLayout()
        Me.PanelControl2.SuspendLayout()
        Me.GroupControl4.SuspendLayout()
        Me.GroupControl15.SuspendLayout()
        Me.XtraTabControl2.SuspendLayout()
        Me.GroupControl8.SuspendLayout()
        Me.GroupControl11.SuspendLayout()
        Me.GroupControl16.SuspendLayout()
        Me.GroupControl17.SuspendLayout()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sol
        '
        Me.sol.Appearance.BackColor = System.Drawing.Color.Red
        Me.sol.Appearance.Options.UseBackColor = True
        Me.sol.Dock = System.Windows.Forms.DockStyle.Left
        Me.sol.Location = New System.Drawing.Point(0, 0)
        Me.sol.Name = "sol"
        Me.sol.Size = New System.Drawing.Size(6, 6)
        Me.sol.Visible = False
        '
        'sag
        '
        Me.sag.Appearance.BackColor = System.Drawing.Color.Red
        Me.sag.Appearance.Options.UseBackColor = True
        Me.sag.Dock = System.Windows.Forms.DockStyle.Right
        Me.sag.Location = New System.Drawing.Point(0, 0)
        Me.sag.Name = "sag"
        Me.sag.Size = New System.Drawing.Size(6, 6)
        Me.sag.Visible = False
        '
        'alt
        '
        Me.alt.Appearance.BackColor = System.Drawing.Color.Red
        Me.alt.Appearance.Options.UseBackColor = True
        Me.alt.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.alt.Location = New System.Drawing.Point(0, 0)
        Me.alt.Name = "alt"
        Me.alt.Size = New System.Drawing.Size(6, 6)
        Me.alt.Visible = False
        '
        'ust
        '
        Me.ust.Appearance.BackColor = System.Drawing.Color.Red
        Me.ust.Appearance.Options.UseBackColor = True
        Me.ust.Dock = System.Windows.Forms.DockStyle.Top
        Me.ust.Location = New System.Drawing.Point(0, 0)
        Me.ust.Name = "ust"
        Me.ust.Size = New System.Drawing.Size(6, 6)
        Me.ust.Visible = False
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Controls.Add(Me.txtsatkod)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.txtdurum)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.txtsatunvan)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.txtsatunvan2)
        Me.GroupControl2.Controls.Add(Me.LabelControl17)
        Me.GroupControl2.Controls.Add(Me.txtsatunvan3)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.txtsatyetkili)
        Me.GroupControl2.Controls.Add(Me.LabelControl18)
        Me.GroupControl2.Controls.Add(Me.txtsatyetkili2)
        Me.GroupControl2.Controls.Add(Me.LabelControl21)
        Me.GroupControl2.Controls.Add(Me.txtsatyetkili3)
        Me.GroupControl2.Controls.Add(Me.LabelControl30)
        Me.GroupControl2.Controls.Add(Me.txtsatvergidaire)
        Me.GroupControl2.Controls.Add(Me.LabelControl31)
        Me.GroupControl2.Controls.Add(Me.txtsatvergino)
        Me.GroupControl2.Controls.Add(Me.LabelControl32)
        Me.GroupControl2.Controls.Add(Me.txtsattcno)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1080, 140)
        Me.GroupControl2.Text = "Cari Bilgileri"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(10, 33)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl1.Text = "Cari Kodu"
        '
        'txtsatkod
        '
        Me.txtsatkod.Location = New System.Drawing.Point(110, 30)
        Me.txtsatkod.Name = "txtsatkod"
        Me.txtsatkod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Yeni Kod", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtsatkod.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(350, 33)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl10.Text = "Durum"
        '
        'txtdurum
        '
        Me.txtdurum.Location = New System.Drawing.Point(450, 30)
        Me.txtdurum.Name = "txtdurum"
        Me.txtdurum.Properties.ReadOnly = True
        Me.txtdurum.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(10, 59)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl2.Text = "Ünvan"
        '
        'txtsatunvan
        '
        Me.txtsatunvan.Location = New System.Drawing.Point(110, 56)
        Me.txtsatunvan.Name = "txtsatunvan"
        Me.txtsatunvan.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(350, 59)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl3.Text = "Ünvan 2"
        '
        'txtsatunvan2
        '
        Me.txtsatunvan2.Location = New System.Drawing.Point(450, 56)
        Me.txtsatunvan2.Name = "txtsatunvan2"
        Me.txtsatunvan2.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(690, 59)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl17.Text = "Ünvan 3"
        '
        'txtsatunvan3
        '
        Me.txtsatunvan3.Location = New System.Drawing.Point(790, 56)
        Me.txtsatunvan3.Name = "txtsatunvan3"
        Me.txtsatunvan3.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(10, 85)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl5.Text = "Yetkili"
        '
        'txtsatyetkili
        '
        Me.txtsatyetkili.Location = New System.Drawing.Point(110, 82)
        Me.txtsatyetkili.Name = "txtsatyetkili"
        Me.txtsatyetkili.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(350, 85)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl18.Text = "Yetkili 2"
        '
        'txtsatyetkili2
        '
        Me.txtsatyetkili2.Location = New System.Drawing.Point(450, 82)
        Me.txtsatyetkili2.Name = "txtsatyetkili2"
        Me.txtsatyetkili2.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(690, 85)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl21.Text = "Yetkili 3"
        '
        'txtsatyetkili3
        '
        Me.txtsatyetkili3.Location = New System.Drawing.Point(790, 82)
        Me.txtsatyetkili3.Name = "txtsatyetkili3"
        Me.txtsatyetkili3.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(10, 111)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl30.Text = "Vergi Dairesi"
        '
        'txtsatvergidaire
        '
        Me.txtsatvergidaire.Location = New System.Drawing.Point(110, 108)
        Me.txtsatvergidaire.Name = "txtsatvergidaire"
        Me.txtsatvergidaire.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtsatvergidaire.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(350, 111)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl31.Text = "Vergi No"
        '
        'txtsatvergino
        '
        Me.txtsatvergino.Location = New System.Drawing.Point(450, 108)
        Me.txtsatvergino.Name = "txtsatvergino"
        Me.txtsatvergino.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(690, 111)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl32.Text = "TC Kimlik No"
        '
        'txtsattcno
        '
        Me.txtsattcno.Location = New System.Drawing.Point(790, 108)
        Me.txtsattcno.Name = "txtsattcno"
        Me.txtsattcno.Size = New System.Drawing.Size(220, 20)
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabIletisim
        Me.XtraTabControl1.Size = New System.Drawing.Size(1270, 600)
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabIletisim, Me.tabGenelBilgiler, Me.tabKontrolBilgileri, Me.tabBaglantiBilgileri, Me.tabAktivite, Me.tabDetay, Me.tabDokuman, Me.tabTeknikNotlar, Me.tabTedarikBilgileri})
        '
        'tabIletisim
        '
        Me.tabIletisim.Controls.Add(Me.GroupControl1)
        Me.tabIletisim.Controls.Add(Me.GroupBox3)
        Me.tabIletisim.Name = "tabIletisim"
        Me.tabIletisim.Size = New System.Drawing.Size(1270, 560)
        Me.tabIletisim.Text = "İletişim"
        '
        'tabGenelBilgiler
        '
        Me.tabGenelBilgiler.Controls.Add(Me.GroupControl6)
        Me.tabGenelBilgiler.Controls.Add(Me.GroupControl7)
        Me.tabGenelBilgiler.Controls.Add(Me.GroupControl5)
        Me.tabGenelBilgiler.Controls.Add(Me.PanelControl1)
        Me.tabGenelBilgiler.Name = "tabGenelBilgiler"
        Me.tabGenelBilgiler.Size = New System.Drawing.Size(1270, 560)
        Me.tabGenelBilgiler.Text = "Genel Bilgiler"
        '
        'tabKontrolBilgileri
        '
        Me.tabKontrolBilgileri.Controls.Add(Me.PanelControl3)
        Me.tabKontrolBilgileri.Name = "tabKontrolBilgileri"
        Me.tabKontrolBilgileri.Size = New System.Drawing.Size(1270, 560)
        Me.tabKontrolBilgileri.Text = "Kontrol Bilgileri"
        '
        'tabBaglantiBilgileri
        '
        Me.tabBaglantiBilgileri.Controls.Add(Me.GroupControl9)
        Me.tabBaglantiBilgileri.Controls.Add(Me.GroupControl10)
        Me.tabBaglantiBilgileri.Name = "tabBaglantiBilgileri"
        Me.tabBaglantiBilgileri.Size = New System.Drawing.Size(1270, 560)
        Me.tabBaglantiBilgileri.Text = "Bağlantı Bilgileri"
        '
        'tabAktivite
        '
        Me.tabAktivite.Controls.Add(Me.GroupControl8)
        Me.tabAktivite.Name = "tabAktivite"
        Me.tabAktivite.Size = New System.Drawing.Size(1270, 560)
        Me.tabAktivite.Text = "Aktiviteler"
        '
        'tabDetay
        '
        Me.tabDetay.Controls.Add(Me.XtraTabControl2)
        Me.tabDetay.Controls.Add(Me.GroupControl15)
        Me.tabDetay.Name = "tabDetay"
        Me.tabDetay.Size = New System.Drawing.Size(1270, 560)
        Me.tabDetay.Text = "Hesap Detayı"
        '
        'tabDokuman
        '
        Me.tabDokuman.Controls.Add(Me.GroupControl4)
        Me.tabDokuman.Controls.Add(Me.SplitterControl1)
        Me.tabDokuman.Controls.Add(Me.GroupControl3)
        Me.tabDokuman.Name = "tabDokuman"
        Me.tabDokuman.Size = New System.Drawing.Size(1270, 560)
        Me.tabDokuman.Text = "Dokümanlar"
        '
        'tabTeknikNotlar
        '
        Me.tabTeknikNotlar.Controls.Add(Me.GridControl7)
        Me.tabTeknikNotlar.Controls.Add(Me.StandaloneBarDockControl2)
        Me.tabTeknikNotlar.Name = "tabTeknikNotlar"
        Me.tabTeknikNotlar.Size = New System.Drawing.Size(1270, 560)
        Me.tabTeknikNotlar.Text = "Teknik Notlar"
        '
        'tabTedarikBilgileri
        '
        Me.tabTedarikBilgileri.Controls.Add(Me.gridTedarik)
        Me.tabTedarikBilgileri.Controls.Add(Me.XtraUserControl11)
        Me.tabTedarikBilgileri.Name = "tabTedarikBilgileri"
        Me.tabTedarikBilgileri.Size = New System.Drawing.Size(1270, 560)
        Me.tabTedarikBilgileri.Text = "Tedarik Bilgileri"
        '
        'tabHesapDokumu
        '
        Me.tabHesapDokumu.Controls.Add(Me.GridControl5)
        Me.tabHesapDokumu.Controls.Add(Me.StandaloneBarDockControl1)
        Me.tabHesapDokumu.Name = "tabHesapDokumu"
        Me.tabHesapDokumu.Size = New System.Drawing.Size(1270, 560)
        Me.tabHesapDokumu.Text = "Hesap Dökümü"
        '
        'tabSiparis
        '
        Me.tabSiparis.Controls.Add(Me.GroupControl11)
        Me.tabSiparis.Name = "tabSiparis"
        Me.tabSiparis.Size = New System.Drawing.Size(1270, 560)
        Me.tabSiparis.Text = "Siparişler"
        '
        'tabSevkiyat
        '
        Me.tabSevkiyat.Controls.Add(Me.GridControl8)
        Me.tabSevkiyat.Controls.Add(Me.StandaloneBarDockControl9)
        Me.tabSevkiyat.Name = "tabSevkiyat"
        Me.tabSevkiyat.Size = New System.Drawing.Size(1270, 560)
        Me.tabSevkiyat.Text = "Sevkiyat"
        '
        'tabTeklif
        '
        Me.tabTeklif.Controls.Add(Me.GroupControl16)
        Me.tabTeklif.Name = "tabTeklif"
        Me.tabTeklif.Size = New System.Drawing.Size(1270, 560)
        Me.tabTeklif.Text = "Teklifler"
        '
        'tabServis
        '
        Me.tabServis.Controls.Add(Me.GroupControl17)
        Me.tabServis.Name = "tabServis"
        Me.tabServis.Size = New System.Drawing.Size(1270, 560)
        Me.tabServis.Text = "Servis"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GridControl1)
        Me.GroupControl1.Controls.Add(Me.StandaloneBarDockControl4)
        Me.GroupControl1.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Dışa Ver", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.GroupControl1.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1270, 480)
        Me.GroupControl1.Text = "Adresler"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LabelControl12)
        Me.GroupBox3.Controls.Add(Me.txtcaryazisma)
        Me.GroupBox3.Controls.Add(Me.lblFatura)
        Me.GroupBox3.Controls.Add(Me.txtcarfatura)
        Me.GroupBox3.Controls.Add(Me.lblSevk)
        Me.GroupBox3.Controls.Add(Me.txtcarirs)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox3.Location = New System.Drawing.Point(0, 480)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1270, 50)
        Me.GroupBox3.Text = "Adres Seçimi"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(10, 21)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl12.Text = "Yazışma Adresi"
        '
        'txtcaryazisma
        '
        Me.txtcaryazisma.Location = New System.Drawing.Point(100, 18)
        Me.txtcaryazisma.Name = "txtcaryazisma"
        Me.txtcaryazisma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Yenile", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcaryazisma.Properties.NullText = ""
        Me.txtcaryazisma.Size = New System.Drawing.Size(200, 20)
        '
        'lblFatura
        '
        Me.lblFatura.Location = New System.Drawing.Point(320, 21)
        Me.lblFatura.Name = "lblFatura"
        Me.lblFatura.Size = New System.Drawing.Size(84, 13)
        Me.lblFatura.Text = "Fatura Adresi"
        '
        'txtcarfatura
        '
        Me.txtcarfatura.Location = New System.Drawing.Point(410, 18)
        Me.txtcarfatura.Name = "txtcarfatura"
        Me.txtcarfatura.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Yenile", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfatura.Properties.NullText = ""
        Me.txtcarfatura.Size = New System.Drawing.Size(200, 20)
        '
        'lblSevk
        '
        Me.lblSevk.Location = New System.Drawing.Point(630, 21)
        Me.lblSevk.Name = "lblSevk"
        Me.lblSevk.Size = New System.Drawing.Size(84, 13)
        Me.lblSevk.Text = "Sevk Adresi"
        '
        'txtcarirs
        '
        Me.txtcarirs.Location = New System.Drawing.Point(720, 18)
        Me.txtcarirs.Name = "txtcarirs"
        Me.txtcarirs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Yenile", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarirs.Properties.NullText = ""
        Me.txtcarirs.Size = New System.Drawing.Size(200, 20)
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.lblozkod1)
        Me.GroupControl5.Controls.Add(Me.txtsatozkod1)
        Me.GroupControl5.Controls.Add(Me.lblozkod2)
        Me.GroupControl5.Controls.Add(Me.txtsatozkod2)
        Me.GroupControl5.Controls.Add(Me.lblozkod3)
        Me.GroupControl5.Controls.Add(Me.txtsatozkod3)
        Me.GroupControl5.Controls.Add(Me.lblozkod4)
        Me.GroupControl5.Controls.Add(Me.txtsatozkod4)
        Me.GroupControl5.Controls.Add(Me.lblozkod5)
        Me.GroupControl5.Controls.Add(Me.txtsatozkod5)
        Me.GroupControl5.Controls.Add(Me.Label8)
        Me.GroupControl5.Controls.Add(Me.txtsatasgrupkodu)
        Me.GroupControl5.Controls.Add(Me.Label6)
        Me.GroupControl5.Controls.Add(Me.txtcarsektorgrupkodu)
        Me.GroupControl5.Controls.Add(Me.Label9)
        Me.GroupControl5.Controls.Add(Me.txtcarbolgegrupkodu)
        Me.GroupControl5.Controls.Add(Me.Label10)
        Me.GroupControl5.Controls.Add(Me.txtcargrup)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl5.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(300, 300)
        Me.GroupControl5.Text = "Özel Kodlar"
        '
        'lblozkod1
        '
        Me.lblozkod1.Location = New System.Drawing.Point(10, 33)
        Me.lblozkod1.Name = "lblozkod1"
        Me.lblozkod1.Size = New System.Drawing.Size(94, 13)
        Me.lblozkod1.Text = "Özel Kod 1"
        '
        'txtsatozkod1
        '
        Me.txtsatozkod1.Location = New System.Drawing.Point(110, 30)
        Me.txtsatozkod1.Name = "txtsatozkod1"
        Me.txtsatozkod1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtsatozkod1.Size = New System.Drawing.Size(180, 20)
        Me.txtsatozkod1.Tag = "1"
        '
        'lblozkod2
        '
        Me.lblozkod2.Location = New System.Drawing.Point(10, 59)
        Me.lblozkod2.Name = "lblozkod2"
        Me.lblozkod2.Size = New System.Drawing.Size(94, 13)
        Me.lblozkod2.Text = "Özel Kod 2"
        '
        'txtsatozkod2
        '
        Me.txtsatozkod2.Location = New System.Drawing.Point(110, 56)
        Me.txtsatozkod2.Name = "txtsatozkod2"
        Me.txtsatozkod2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtsatozkod2.Size = New System.Drawing.Size(180, 20)
        Me.txtsatozkod2.Tag = "2"
        '
        'lblozkod3
        '
        Me.lblozkod3.Location = New System.Drawing.Point(10, 85)
        Me.lblozkod3.Name = "lblozkod3"
        Me.lblozkod3.Size = New System.Drawing.Size(94, 13)
        Me.lblozkod3.Text = "Özel Kod 3"
        '
        'txtsatozkod3
        '
        Me.txtsatozkod3.Location = New System.Drawing.Point(110, 82)
        Me.txtsatozkod3.Name = "txtsatozkod3"
        Me.txtsatozkod3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtsatozkod3.Size = New System.Drawing.Size(180, 20)
        Me.txtsatozkod3.Tag = "3"
        '
        'lblozkod4
        '
        Me.lblozkod4.Location = New System.Drawing.Point(10, 111)
        Me.lblozkod4.Name = "lblozkod4"
        Me.lblozkod4.Size = New System.Drawing.Size(94, 13)
        Me.lblozkod4.Text = "Özel Kod 4"
        '
        'txtsatozkod4
        '
        Me.txtsatozkod4.Location = New System.Drawing.Point(110, 108)
        Me.txtsatozkod4.Name = "txtsatozkod4"
        Me.txtsatozkod4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtsatozkod4.Size = New System.Drawing.Size(180, 20)
        Me.txtsatozkod4.Tag = "4"
        '
        'lblozkod5
        '
        Me.lblozkod5.Location = New System.Drawing.Point(10, 137)
        Me.lblozkod5.Name = "lblozkod5"
        Me.lblozkod5.Size = New System.Drawing.Size(94, 13)
        Me.lblozkod5.Text = "Özel Kod 5"
        '
        'txtsatozkod5
        '
        Me.txtsatozkod5.Location = New System.Drawing.Point(110, 134)
        Me.txtsatozkod5.Name = "txtsatozkod5"
        Me.txtsatozkod5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtsatozkod5.Size = New System.Drawing.Size(180, 20)
        Me.txtsatozkod5.Tag = "5"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 163)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 13)
        Me.Label8.Text = "Grup Kodu"
        '
        'txtsatasgrupkodu
        '
        Me.txtsatasgrupkodu.Location = New System.Drawing.Point(110, 160)
        Me.txtsatasgrupkodu.Name = "txtsatasgrupkodu"
        Me.txtsatasgrupkodu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtsatasgrupkodu.Size = New System.Drawing.Size(180, 20)
        Me.txtsatasgrupkodu.Tag = "6"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 189)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 13)
        Me.Label6.Text = "Sektör Kodu"
        '
        'txtcarsektorgrupkodu
        '
        Me.txtcarsektorgrupkodu.Location = New System.Drawing.Point(110, 186)
        Me.txtcarsektorgrupkodu.Name = "txtcarsektorgrupkodu"
        Me.txtcarsektorgrupkodu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtcarsektorgrupkodu.Size = New System.Drawing.Size(180, 20)
        Me.txtcarsektorgrupkodu.Tag = "7"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 215)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 13)
        Me.Label9.Text = "Bölge Kodu"
        '
        'txtcarbolgegrupkodu
        '
        Me.txtcarbolgegrupkodu.Location = New System.Drawing.Point(110, 212)
        Me.txtcarbolgegrupkodu.Name = "txtcarbolgegrupkodu"
        Me.txtcarbolgegrupkodu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtcarbolgegrupkodu.Size = New System.Drawing.Size(180, 20)
        Me.txtcarbolgegrupkodu.Tag = "8"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 241)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 13)
        Me.Label10.Text = "Cari Grup"
        '
        'txtcargrup
        '
        Me.txtcargrup.Location = New System.Drawing.Point(110, 238)
        Me.txtcargrup.Name = "txtcargrup"
        Me.txtcargrup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtcargrup.Size = New System.Drawing.Size(180, 20)
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.lblacik1)
        Me.GroupControl7.Controls.Add(Me.txtsataciklama1)
        Me.GroupControl7.Controls.Add(Me.lblacik2)
        Me.GroupControl7.Controls.Add(Me.txtsataciklama2)
        Me.GroupControl7.Controls.Add(Me.lblacik3)
        Me.GroupControl7.Controls.Add(Me.txtsataciklama3)
        Me.GroupControl7.Controls.Add(Me.lblacik4)
        Me.GroupControl7.Controls.Add(Me.txtsataciklama4)
        Me.GroupControl7.Controls.Add(Me.lblacik5)
        Me.GroupControl7.Controls.Add(Me.txtsataciklama5)
        Me.GroupControl7.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl7.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(300, 300)
        Me.GroupControl7.Text = "Açıklamalar"
        '
        'lblacik1
        '
        Me.lblacik1.Location = New System.Drawing.Point(10, 33)
        Me.lblacik1.Name = "lblacik1"
        Me.lblacik1.Size = New System.Drawing.Size(94, 13)
        Me.lblacik1.Text = "Açıklama 1"
        '
        'txtsataciklama1
        '
        Me.txtsataciklama1.Location = New System.Drawing.Point(110, 30)
        Me.txtsataciklama1.Name = "txtsataciklama1"
        Me.txtsataciklama1.Size = New System.Drawing.Size(180, 20)
        '
        'lblacik2
        '
        Me.lblacik2.Location = New System.Drawing.Point(10, 59)
        Me.lblacik2.Name = "lblacik2"
        Me.lblacik2.Size = New System.Drawing.Size(94, 13)
        Me.lblacik2.Text = "Açıklama 2"
        '
        'txtsataciklama2
        '
        Me.txtsataciklama2.Location = New System.Drawing.Point(110, 56)
        Me.txtsataciklama2.Name = "txtsataciklama2"
        Me.txtsataciklama2.Size = New System.Drawing.Size(180, 20)
        '
        'lblacik3
        '
        Me.lblacik3.Location = New System.Drawing.Point(10, 85)
        Me.lblacik3.Name = "lblacik3"
        Me.lblacik3.Size = New System.Drawing.Size(94, 13)
        Me.lblacik3.Text = "Açıklama 3"
        '
        'txtsataciklama3
        '
        Me.txtsataciklama3.Location = New System.Drawing.Point(110, 82)
        Me.txtsataciklama3.Name = "txtsataciklama3"
        Me.txtsataciklama3.Size = New System.Drawing.Size(180, 20)
        '
        'lblacik4
        '
        Me.lblacik4.Location = New System.Drawing.Point(10, 111)
        Me.lblacik4.Name = "lblacik4"
        Me.lblacik4.Size = New System.Drawing.Size(94, 13)
        Me.lblacik4.Text = "Açıklama 4"
        '
        'txtsataciklama4
        '
        Me.txtsataciklama4.Location = New System.Drawing.Point(110, 108)
        Me.txtsataciklama4.Name = "txtsataciklama4"
        Me.txtsataciklama4.Size = New System.Drawing.Size(180, 20)
        '
        'lblacik5
        '
        Me.lblacik5.Location = New System.Drawing.Point(10, 137)
        Me.lblacik5.Name = "lblacik5"
        Me.lblacik5.Size = New System.Drawing.Size(94, 13)
        Me.lblacik5.Text = "Açıklama 5"
        '
        'txtsataciklama5
        '
        Me.txtsataciklama5.Location = New System.Drawing.Point(110, 134)
        Me.txtsataciklama5.Name = "txtsataciklama5"
        Me.txtsataciklama5.Size = New System.Drawing.Size(180, 20)
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.LabelControl13)
        Me.GroupControl6.Controls.Add(Me.txtodemesekli)
        Me.GroupControl6.Controls.Add(Me.LabelControl9)
        Me.GroupControl6.Controls.Add(Me.txtodemegun)
        Me.GroupControl6.Controls.Add(Me.LabelControl35)
        Me.GroupControl6.Controls.Add(Me.txtteslimat)
        Me.GroupControl6.Controls.Add(Me.LabelControl36)
        Me.GroupControl6.Controls.Add(Me.chkodemesekli)
        Me.GroupControl6.Controls.Add(Me.LabelControl37)
        Me.GroupControl6.Controls.Add(Me.txtodemenotu)
        Me.GroupControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl6.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(330, 300)
        Me.GroupControl6.Text = "Ödeme ve Teslimat"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(10, 33)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl13.Text = "Ödeme Şekli"
        '
        'txtodemesekli
        '
        Me.txtodemesekli.Location = New System.Drawing.Point(110, 30)
        Me.txtodemesekli.Name = "txtodemesekli"
        Me.txtodemesekli.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtodemesekli.Size = New System.Drawing.Size(180, 20)
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(10, 59)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl9.Text = "Ödeme Günü"
        '
        'txtodemegun
        '
        Me.txtodemegun.Location = New System.Drawing.Point(110, 56)
        Me.txtodemegun.Name = "txtodemegun"
        Me.txtodemegun.Size = New System.Drawing.Size(180, 20)
        '
        'LabelControl35
        '
        Me.LabelControl35.Location = New System.Drawing.Point(10, 85)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl35.Text = "Teslimat Şekli"
        '
        'txtteslimat
        '
        Me.txtteslimat.Location = New System.Drawing.Point(110, 82)
        Me.txtteslimat.Name = "txtteslimat"
        Me.txtteslimat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Yenile", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtteslimat.Properties.NullText = ""
        Me.txtteslimat.Size = New System.Drawing.Size(180, 20)
        '
        'LabelControl36
        '
        Me.LabelControl36.Location = New System.Drawing.Point(10, 111)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl36.Text = "Ödeme Seçenekleri"
        '
        'chkodemesekli
        '
        Me.chkodemesekli.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("1", "Nakit", System.Windows.Forms.CheckState.Unchecked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("2", "Çek", System.Windows.Forms.CheckState.Unchecked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("3", "Senet", System.Windows.Forms.CheckState.Unchecked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("4", "Kredi Kartı", System.Windows.Forms.CheckState.Unchecked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("5", "Havale / EFT", System.Windows.Forms.CheckState.Unchecked)})
        Me.chkodemesekli.Location = New System.Drawing.Point(110, 108)
        Me.chkodemesekli.Name = "chkodemesekli"
        Me.chkodemesekli.Size = New System.Drawing.Size(180, 95)
        '
        'LabelControl37
        '
        Me.LabelControl37.Location = New System.Drawing.Point(10, 212)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl37.Text = "Ödeme Notu"
        '
        'txtodemenotu
        '
        Me.txtodemenotu.Location = New System.Drawing.Point(110, 209)
        Me.txtodemenotu.Name = "txtodemenotu"
        Me.txtodemenotu.Size = New System.Drawing.Size(180, 60)
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.txtlogo)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl1.Location = New System.Drawing.Point(880, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(180, 300)
        '
        'txtlogo
        '
        Me.txtlogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtlogo.Location = New System.Drawing.Point(2, 2)
        Me.txtlogo.Name = "txtlogo"
        Me.txtlogo.Size = New System.Drawing.Size(176, 296)
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.GroupControl14)
        Me.PanelControl3.Controls.Add(Me.GroupControl13)
        Me.PanelControl3.Controls.Add(Me.GroupControl12)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(1270, 400)
        '
        'chksatkaraliste
        '
        Me.chksatkaraliste.Location = New System.Drawing.Point(10, 186)
        Me.chksatkaraliste.Name = "chksatkaraliste"
        Me.chksatkaraliste.Properties.Caption = "Kara Listede"
        Me.chksatkaraliste.Size = New System.Drawing.Size(124, 20)
        '
        'GroupControl12
        '
        Me.GroupControl12.Controls.Add(Me.LabelControl20)
        Me.GroupControl12.Controls.Add(Me.txtsatkredilimit)
        Me.GroupControl12.Controls.Add(Me.LabelControl22)
        Me.GroupControl12.Controls.Add(Me.txtsatrisklimit)
        Me.GroupControl12.Controls.Add(Me.LabelControl8)
        Me.GroupControl12.Controls.Add(Me.txtteminat)
        Me.GroupControl12.Controls.Add(Me.LabelControl24)
        Me.GroupControl12.Controls.Add(Me.txtsatsevno)
        Me.GroupControl12.Controls.Add(Me.LabelControl25)
        Me.GroupControl12.Controls.Add(Me.txtsatuyari)
        Me.GroupControl12.Controls.Add(Me.LabelControl19)
        Me.GroupControl12.Controls.Add(Me.txtpotcalflag)
        Me.GroupControl12.Controls.Add(Me.chksatkaraliste)
        Me.GroupControl12.Controls.Add(Me.txtsatkarauyari)
        Me.GroupControl12.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl12.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(360, 300)
        Me.GroupControl12.Text = "Risk ve Uyarılar"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(10, 33)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(124, 13)
        Me.LabelControl20.Text = "Kredi Limiti"
        '
        'txtsatkredilimit
        '
        Me.txtsatkredilimit.Location = New System.Drawing.Point(140, 30)
        Me.txtsatkredilimit.Name = "txtsatkredilimit"
        Me.txtsatkredilimit.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(10, 59)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(124, 13)
        Me.LabelControl22.Text = "Risk Limiti"
        '
        'txtsatrisklimit
        '
        Me.txtsatrisklimit.Location = New System.Drawing.Point(140, 56)
        Me.txtsatrisklimit.Name = "txtsatrisklimit"
        Me.txtsatrisklimit.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(10, 85)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(124, 13)
        Me.LabelControl8.Text = "Teminat"
        '
        'txtteminat
        '
        Me.txtteminat.Location = New System.Drawing.Point(140, 82)
        Me.txtteminat.Name = "txtteminat"
        Me.txtteminat.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(10, 111)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(124, 13)
        Me.LabelControl24.Text = "Seviye"
        '
        'txtsatsevno
        '
        Me.txtsatsevno.Location = New System.Drawing.Point(140, 108)
        Me.txtsatsevno.Name = "txtsatsevno"
        Me.txtsatsevno.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(10, 137)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(124, 13)
        Me.LabelControl25.Text = "Uyarı"
        '
        'txtsatuyari
        '
        Me.txtsatuyari.Location = New System.Drawing.Point(140, 134)
        Me.txtsatuyari.Name = "txtsatuyari"
        Me.txtsatuyari.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(10, 163)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(124, 13)
        Me.LabelControl19.Text = "Arama İzni"
        '
        'txtpotcalflag
        '
        Me.txtpotcalflag.Location = New System.Drawing.Point(140, 160)
        Me.txtpotcalflag.Name = "txtpotcalflag"
        Me.txtpotcalflag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtpotcalflag.Properties.Items.AddRange(New Object() {"İzin Verme", "İzin Ver", "Uyar"})
        Me.txtpotcalflag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtpotcalflag.Size = New System.Drawing.Size(200, 20)
        '
        'txtsatkarauyari
        '
        Me.txtsatkarauyari.Location = New System.Drawing.Point(140, 186)
        Me.txtsatkarauyari.Name = "txtsatkarauyari"
        Me.txtsatkarauyari.Size = New System.Drawing.Size(200, 20)
        '
        'GroupControl13
        '
        Me.GroupControl13.Controls.Add(Me.LabelControl7)
        Me.GroupControl13.Controls.Add(Me.txtFirmaTipi)
        Me.GroupControl13.Controls.Add(Me.Label5)
        Me.GroupControl13.Controls.Add(Me.txtUygulamaTipi)
        Me.GroupControl13.Controls.Add(Me.Label4)
        Me.GroupControl13.Controls.Add(Me.txtSenaryoTipi)
        Me.GroupControl13.Controls.Add(Me.LabelControl43)
        Me.GroupControl13.Controls.Add(Me.txtFatEPosta)
        Me.GroupControl13.Controls.Add(Me.LabelControl44)
        Me.GroupControl13.Controls.Add(Me.txtEFatGecTar)
        Me.GroupControl13.Controls.Add(Me.LabelControl42)
        Me.GroupControl13.Controls.Add(Me.txtIrsEPosta)
        Me.GroupControl13.Controls.Add(Me.Label3)
        Me.GroupControl13.Controls.Add(Me.txtEIrsGecTar)
        Me.GroupControl13.Controls.Add(Me.Label2)
        Me.GroupControl13.Controls.Add(Me.txtEFatDonemTip)
        Me.GroupControl13.Controls.Add(Me.LabelControl16)
        Me.GroupControl13.Controls.Add(Me.txtGonderimSekli)
        Me.GroupControl13.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl13.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(370, 300)
        Me.GroupControl13.Text = "e-Fatura / e-İrsaliye"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(10, 33)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(134, 13)
        Me.LabelControl7.Text = "Firma Tipi"
        '
        'txtFirmaTipi
        '
        Me.txtFirmaTipi.Location = New System.Drawing.Point(150, 30)
        Me.txtFirmaTipi.Name = "txtFirmaTipi"
        Me.txtFirmaTipi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFirmaTipi.Properties.NullText = ""
        Me.txtFirmaTipi.Size = New System.Drawing.Size(200, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 13)
        Me.Label5.Text = "Uygulama Tipi"
        '
        'txtUygulamaTipi
        '
        Me.txtUygulamaTipi.Location = New System.Drawing.Point(150, 56)
        Me.txtUygulamaTipi.Name = "txtUygulamaTipi"
        Me.txtUygulamaTipi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtUygulamaTipi.Properties.NullText = ""
        Me.txtUygulamaTipi.Size = New System.Drawing.Size(200, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 13)
        Me.Label4.Text = "Senaryo Tipi"
        '
        'txtSenaryoTipi
        '
        Me.txtSenaryoTipi.Location = New System.Drawing.Point(150, 82)
        Me.txtSenaryoTipi.Name = "txtSenaryoTipi"
        Me.txtSenaryoTipi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSenaryoTipi.Properties.NullText = ""
        Me.txtSenaryoTipi.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl43
        '
        Me.LabelControl43.Location = New System.Drawing.Point(10, 111)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(134, 13)
        Me.LabelControl43.Text = "e-Fatura E-Posta"
        '
        'txtFatEPosta
        '
        Me.txtFatEPosta.Location = New System.Drawing.Point(150, 108)
        Me.txtFatEPosta.Name = "txtFatEPosta"
        Me.txtFatEPosta.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl44
        '
        Me.LabelControl44.Location = New System.Drawing.Point(10, 137)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(134, 13)
        Me.LabelControl44.Text = "e-Fatura Geçiş Tarihi"
        '
        'txtEFatGecTar
        '
        Me.txtEFatGecTar.Location = New System.Drawing.Point(150, 134)
        Me.txtEFatGecTar.Name = "txtEFatGecTar"
        Me.txtEFatGecTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEFatGecTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtEFatGecTar.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl42
        '
        Me.LabelControl42.Location = New System.Drawing.Point(10, 163)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(134, 13)
        Me.LabelControl42.Text = "e-İrsaliye E-Posta"
        '
        'txtIrsEPosta
        '
        Me.txtIrsEPosta.Location = New System.Drawing.Point(150, 160)
        Me.txtIrsEPosta.Name = "txtIrsEPosta"
        Me.txtIrsEPosta.Size = New System.Drawing.Size(200, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 189)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 13)
        Me.Label3.Text = "e-İrsaliye Geçiş Tarihi"
        '
        'txtEIrsGecTar
        '
        Me.txtEIrsGecTar.Location = New System.Drawing.Point(150, 186)
        Me.txtEIrsGecTar.Name = "txtEIrsGecTar"
        Me.txtEIrsGecTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEIrsGecTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtEIrsGecTar.Size = New System.Drawing.Size(200, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 215)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 13)
        Me.Label2.Text = "Dönem Tipi"
        '
        'txtEFatDonemTip
        '
        Me.txtEFatDonemTip.Location = New System.Drawing.Point(150, 212)
        Me.txtEFatDonemTip.Name = "txtEFatDonemTip"
        Me.txtEFatDonemTip.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEFatDonemTip.Properties.NullText = ""
        Me.txtEFatDonemTip.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(10, 241)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(134, 13)
        Me.LabelControl16.Text = "Gönderim Şekli"
        '
        'txtGonderimSekli
        '
        Me.txtGonderimSekli.Location = New System.Drawing.Point(150, 238)
        Me.txtGonderimSekli.Name = "txtGonderimSekli"
        Me.txtGonderimSekli.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtGonderimSekli.Properties.NullText = ""
        Me.txtGonderimSekli.Size = New System.Drawing.Size(200, 20)
        '
        'GroupControl14
        '
        Me.GroupControl14.Controls.Add(Me.chkIlkNumuneKontrolu)
        Me.GroupControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl14.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl14.Name = "GroupControl14"
        Me.GroupControl14.Size = New System.Drawing.Size(300, 300)
        Me.GroupControl14.Text = "Tedarikçi Kontrolü"
        '
        'chkIlkNumuneKontrolu
        '
        Me.chkIlkNumuneKontrolu.Location = New System.Drawing.Point(10, 30)
        Me.chkIlkNumuneKontrolu.Name = "chkIlkNumuneKontrolu"
        Me.chkIlkNumuneKontrolu.Properties.Caption = "İlk Numune Kontrolü"
        Me.chkIlkNumuneKontrolu.Size = New System.Drawing.Size(250, 20)
        '
        'GroupControl10
        '
        Me.GroupControl10.Controls.Add(Me.LabelControl39)
        Me.GroupControl10.Controls.Add(Me.txtmuhkodu)
        Me.GroupControl10.Controls.Add(Me.LabelControl23)
        Me.GroupControl10.Controls.Add(Me.txtekchar1)
        Me.GroupControl10.Controls.Add(Me.LabelControl40)
        Me.GroupControl10.Controls.Add(Me.txtOzelKartNo)
        Me.GroupControl10.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl10.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(360, 300)
        Me.GroupControl10.Text = "Muhasebe ve Bağlantılar"
        '
        'LabelControl39
        '
        Me.LabelControl39.Location = New System.Drawing.Point(10, 33)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl39.Text = "Muhasebe Kodu"
        '
        'txtmuhkodu
        '
        Me.txtmuhkodu.Location = New System.Drawing.Point(120, 30)
        Me.txtmuhkodu.Name = "txtmuhkodu"
        Me.txtmuhkodu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Kart", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtmuhkodu.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(10, 59)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl23.Text = "Ek Muhasebe Kodu"
        '
        'txtekchar1
        '
        Me.txtekchar1.Location = New System.Drawing.Point(120, 56)
        Me.txtekchar1.Name = "txtekchar1"
        Me.txtekchar1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Kart", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtekchar1.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl40
        '
        Me.LabelControl40.Location = New System.Drawing.Point(10, 85)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl40.Text = "Özel Kart No"
        '
        'txtOzelKartNo
        '
        Me.txtOzelKartNo.Location = New System.Drawing.Point(120, 82)
        Me.txtOzelKartNo.Name = "txtOzelKartNo"
        Me.txtOzelKartNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Kart", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtOzelKartNo.Size = New System.Drawing.Size(220, 20)
        '
        'GroupControl9
        '
        Me.GroupControl9.Controls.Add(Me.LabelControl41)
        Me.GroupControl9.Controls.Add(Me.txtSatFiyListesi)
        Me.GroupControl9.Controls.Add(Me.LabelControl6)
        Me.GroupControl9.Controls.Add(Me.txtSatSatisFiyNo)
        Me.GroupControl9.Controls.Add(Me.LabelControl33)
        Me.GroupControl9.Controls.Add(Me.txtSatAlisFiyNo)
        Me.GroupControl9.Controls.Add(Me.LabelControl34)
        Me.GroupControl9.Controls.Add(Me.txtSatDovKod)
        Me.GroupControl9.Controls.Add(Me.LabelControl38)
        Me.GroupControl9.Controls.Add(Me.txtSatDovTur)
        Me.GroupControl9.Controls.Add(Me.LabelControl26)
        Me.GroupControl9.Controls.Add(Me.txtSatIskYuz)
        Me.GroupControl9.Controls.Add(Me.SimpleButton1)
        Me.GroupControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl9.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(360, 300)
        Me.GroupControl9.Text = "Fiyat ve Döviz"
        '
        'LabelControl41
        '
        Me.LabelControl41.Location = New System.Drawing.Point(10, 33)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl41.Text = "Fiyat Listesi"
        '
        'txtSatFiyListesi
        '
        Me.txtSatFiyListesi.Location = New System.Drawing.Point(120, 30)
        Me.txtSatFiyListesi.Name = "txtSatFiyListesi"
        Me.txtSatFiyListesi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtSatFiyListesi.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(10, 59)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl6.Text = "Satış Fiyat No"
        '
        'txtSatSatisFiyNo
        '
        Me.txtSatSatisFiyNo.Location = New System.Drawing.Point(120, 56)
        Me.txtSatSatisFiyNo.Name = "txtSatSatisFiyNo"
        Me.txtSatSatisFiyNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtSatSatisFiyNo.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(10, 85)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl33.Text = "Alış Fiyat No"
        '
        'txtSatAlisFiyNo
        '
        Me.txtSatAlisFiyNo.Location = New System.Drawing.Point(120, 82)
        Me.txtSatAlisFiyNo.Name = "txtSatAlisFiyNo"
        Me.txtSatAlisFiyNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtSatAlisFiyNo.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(10, 111)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl34.Text = "Döviz Kodu"
        '
        'txtSatDovKod
        '
        Me.txtSatDovKod.Location = New System.Drawing.Point(120, 108)
        Me.txtSatDovKod.Name = "txtSatDovKod"
        Me.txtSatDovKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtSatDovKod.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl38
        '
        Me.LabelControl38.Location = New System.Drawing.Point(10, 137)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl38.Text = "Döviz Türü"
        '
        'txtSatDovTur
        '
        Me.txtSatDovTur.Location = New System.Drawing.Point(120, 134)
        Me.txtSatDovTur.Name = "txtSatDovTur"
        Me.txtSatDovTur.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtSatDovTur.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(10, 163)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl26.Text = "İskonto %"
        '
        'txtSatIskYuz
        '
        Me.txtSatIskYuz.Location = New System.Drawing.Point(120, 160)
        Me.txtSatIskYuz.Name = "txtSatIskYuz"
        Me.txtSatIskYuz.Size = New System.Drawing.Size(220, 20)
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(120, 190)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(220, 24)
        Me.SimpleButton1.Text = "Döviz Kodları"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.Label1)
        Me.GroupControl3.Controls.Add(Me.txtyol)
        Me.GroupControl3.Controls.Add(Me.LabelControl15)
        Me.GroupControl3.Controls.Add(Me.txtdoktip)
        Me.GroupControl3.Controls.Add(Me.LabelControl14)
        Me.GroupControl3.Controls.Add(Me.txtdokacik)
        Me.GroupControl3.Controls.Add(Me.txtdokid)
        Me.GroupControl3.Controls.Add(Me.PanelControl2)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(360, 400)
        Me.GroupControl3.Text = "Doküman Ekle"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.Text = "Dosya"
        '
        'txtyol
        '
        Me.txtyol.Location = New System.Drawing.Point(120, 30)
        Me.txtyol.Name = "txtyol"
        Me.txtyol.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtyol.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(10, 59)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl15.Text = "Doküman Tipi"
        '
        'txtdoktip
        '
        Me.txtdoktip.Location = New System.Drawing.Point(120, 56)
        Me.txtdoktip.Name = "txtdoktip"
        Me.txtdoktip.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtdoktip.Properties.NullText = ""
        Me.txtdoktip.Size = New System.Drawing.Size(220, 20)
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(10, 85)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl14.Text = "Açıklama"
        '
        'txtdokacik
        '
        Me.txtdokacik.Location = New System.Drawing.Point(120, 82)
        Me.txtdokacik.Name = "txtdokacik"
        Me.txtdokacik.Size = New System.Drawing.Size(220, 80)
        '
        'txtdokid
        '
        Me.txtdokid.Location = New System.Drawing.Point(120, 168)
        Me.txtdokid.Name = "txtdokid"
        Me.txtdokid.Properties.ReadOnly = True
        Me.txtdokid.Size = New System.Drawing.Size(220, 20)
        Me.txtdokid.Visible = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.WindowsUIButtonPanel1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(2, 300)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(356, 70)
        '
        'WindowsUIButtonPanel1
        '
        Me.WindowsUIButtonPanel1.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraBars.Docking2010.WindowsUIButton("Yeni", True, WindowsUIButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, 3, False), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Sil", True, WindowsUIButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, 2, False), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Kaydet", True, WindowsUIButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, 1, False)})
        Me.WindowsUIButtonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowsUIButtonPanel1.Location = New System.Drawing.Point(2, 2)
        Me.WindowsUIButtonPanel1.Name = "WindowsUIButtonPanel1"
        Me.WindowsUIButtonPanel1.Size = New System.Drawing.Size(352, 66)
        Me.WindowsUIButtonPanel1.Text = "WindowsUIButtonPanel1"
        '
        'SplitterControl1
        '
        Me.SplitterControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.SplitterControl1.Location = New System.Drawing.Point(360, 0)
        Me.SplitterControl1.Name = "SplitterControl1"
        Me.SplitterControl1.Size = New System.Drawing.Size(5, 400)
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.GridControl2)
        Me.GroupControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl4.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(900, 400)
        Me.GroupControl4.Text = "Doküman Listesi"
        '
        'GroupControl15
        '
        Me.GroupControl15.Controls.Add(Me.LabelControl27)
        Me.GroupControl15.Controls.Add(Me.txtborc)
        Me.GroupControl15.Controls.Add(Me.LabelControl28)
        Me.GroupControl15.Controls.Add(Me.txtalacak)
        Me.GroupControl15.Controls.Add(Me.LabelControl29)
        Me.GroupControl15.Controls.Add(Me.txtbakiye)
        Me.GroupControl15.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl15.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl15.Name = "GroupControl15"
        Me.GroupControl15.Size = New System.Drawing.Size(1270, 60)
        Me.GroupControl15.Text = "Hesap Özeti"
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(10, 33)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl27.Text = "Borç"
        '
        'txtborc
        '
        Me.txtborc.Location = New System.Drawing.Point(70, 30)
        Me.txtborc.Name = "txtborc"
        Me.txtborc.Properties.ReadOnly = True
        Me.txtborc.Size = New System.Drawing.Size(160, 20)
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(250, 33)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl28.Text = "Alacak"
        '
        'txtalacak
        '
        Me.txtalacak.Location = New System.Drawing.Point(310, 30)
        Me.txtalacak.Name = "txtalacak"
        Me.txtalacak.Properties.ReadOnly = True
        Me.txtalacak.Size = New System.Drawing.Size(160, 20)
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(490, 33)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl29.Text = "Bakiye"
        '
        'txtbakiye
        '
        Me.txtbakiye.Location = New System.Drawing.Point(550, 30)
        Me.txtbakiye.Name = "txtbakiye"
        Me.txtbakiye.Properties.ReadOnly = True
        Me.txtbakiye.Size = New System.Drawing.Size(160, 20)
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.tabHesapDokumu
        Me.XtraTabControl2.Size = New System.Drawing.Size(1270, 600)
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabHesapDokumu, Me.tabSiparis, Me.tabSevkiyat, Me.tabTeklif, Me.tabServis})
        '
        'GroupControl8
        '
        Me.GroupControl8.Controls.Add(Me.GridControl6)
        Me.GroupControl8.Controls.Add(Me.StandaloneBarDockControl5)
        Me.GroupControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl8.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(1270, 500)
        Me.GroupControl8.Text = "Aktiviteler"
        '
        'GroupControl11
        '
        Me.GroupControl11.Controls.Add(Me.GridControl3)
        Me.GroupControl11.Controls.Add(Me.StandaloneBarDockControl3)
        Me.GroupControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl11.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(1270, 500)
        Me.GroupControl11.Text = "Sipariş Kalemleri"
        '
        'GroupControl16
        '
        Me.GroupControl16.Controls.Add(Me.GridControl4)
        Me.GroupControl16.Controls.Add(Me.StandaloneBarDockControl7)
        Me.GroupControl16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl16.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(1270, 500)
        Me.GroupControl16.Text = "Teklif Kalemleri"
        '
        'GroupControl17
        '
        Me.GroupControl17.Controls.Add(Me.SplitContainerControl1)
        Me.GroupControl17.Controls.Add(Me.StandaloneBarDockControl8)
        Me.GroupControl17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl17.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl17.Name = "GroupControl17"
        Me.GroupControl17.Size = New System.Drawing.Size(1270, 500)
        Me.GroupControl17.Text = "Servis Kayıtları"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(2, 55)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridControl9)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.UserListHarPar)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1266, 440)
        Me.SplitContainerControl1.SplitterPosition = 260
        '
        'UserListHarPar
        '
        Me.UserListHarPar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserListHarPar.Location = New System.Drawing.Point(0, 0)
        Me.UserListHarPar.Name = "UserListHarPar"
        Me.UserListHarPar.Size = New System.Drawing.Size(1266, 170)
        '
        'XtraUserControl11
        '
        Me.XtraUserControl11.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraUserControl11.Location = New System.Drawing.Point(0, 0)
        Me.XtraUserControl11.Name = "XtraUserControl11"
        Me.XtraUserControl11.Size = New System.Drawing.Size(1270, 30)
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridViewAdresler
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.seculke, Me.secil, Me.secilce, Me.comboUlke, Me.comboIl, Me.comboIlce})
        Me.GridControl1.Size = New System.Drawing.Size(1266, 400)
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewAdresler})
        '
        'GridViewAdresler
        '
        Me.GridViewAdresler.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23})
        Me.GridViewAdresler.GridControl = Me.GridControl1
        Me.GridViewAdresler.IndicatorWidth = 120
        Me.GridViewAdresler.Name = "GridViewAdresler"
        Me.GridViewAdresler.OptionsView.ColumnAutoWidth = False
        Me.GridViewAdresler.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Başlık"
        Me.GridColumn1.FieldName = "BASLIK"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.Width = 110
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Adres Tipi"
        Me.GridColumn2.FieldName = "ADRTIP"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Width = 110
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Yetkili"
        Me.GridColumn3.FieldName = "Yetkili"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 0
        Me.GridColumn3.Width = 110
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Adres 1"
        Me.GridColumn4.FieldName = "Adres 1"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 1
        Me.GridColumn4.Width = 110
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Adres 2"
        Me.GridColumn5.FieldName = "Adres 2"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 2
        Me.GridColumn5.Width = 110
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Adres 3"
        Me.GridColumn6.FieldName = "Adres 3"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 110
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Posta Kodu"
        Me.GridColumn7.FieldName = "Posta Kodu"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 4
        Me.GridColumn7.Width = 110
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Ülke"
        Me.GridColumn9.ColumnEdit = Me.seculke
        Me.GridColumn9.FieldName = "Ülke"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 5
        Me.GridColumn9.Width = 110
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "İl"
        Me.GridColumn10.ColumnEdit = Me.secil
        Me.GridColumn10.FieldName = "İl"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 6
        Me.GridColumn10.Width = 110
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "İlçe"
        Me.GridColumn11.ColumnEdit = Me.secilce
        Me.GridColumn11.FieldName = "İlçe"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 7
        Me.GridColumn11.Width = 110
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Telefon 1"
        Me.GridColumn12.FieldName = "Telefon 1"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 8
        Me.GridColumn12.Width = 110
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Telefon 2"
        Me.GridColumn13.FieldName = "Telefon 2"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 9
        Me.GridColumn13.Width = 110
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Telefon 3"
        Me.GridColumn14.FieldName = "Telefon 3"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 10
        Me.GridColumn14.Width = 110
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Fax 1"
        Me.GridColumn15.FieldName = "Fax 1"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 11
        Me.GridColumn15.Width = 110
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Fax 2"
        Me.GridColumn16.FieldName = "Fax 2"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 12
        Me.GridColumn16.Width = 110
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Fax 3"
        Me.GridColumn17.FieldName = "Fax 3"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 13
        Me.GridColumn17.Width = 110
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "E-Mail 1"
        Me.GridColumn18.FieldName = "E-Mail 1"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 14
        Me.GridColumn18.Width = 110
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "E-Mail 2"
        Me.GridColumn19.FieldName = "E-Mail 2"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 15
        Me.GridColumn19.Width = 110
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "E-Mail 3"
        Me.GridColumn20.FieldName = "E-Mail 3"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 16
        Me.GridColumn20.Width = 110
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "Web 1"
        Me.GridColumn21.FieldName = "Web 1"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 17
        Me.GridColumn21.Width = 110
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Web 2"
        Me.GridColumn22.FieldName = "Web 2"
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 18
        Me.GridColumn22.Width = 110
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "Web 3"
        Me.GridColumn23.FieldName = "Web 3"
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 19
        Me.GridColumn23.Width = 110
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.MainView = Me.GridViewDokumanListesi
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1})
        Me.GridControl2.Size = New System.Drawing.Size(1266, 400)
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDokumanListesi})
        '
        'GridViewDokumanListesi
        '
        Me.GridViewDokumanListesi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn24, Me.GridColumn25, Me.GridColumn26, Me.GridColumn27, Me.GridColumn28, Me.GridColumn29, Me.GridColumn30, Me.GridColumn31, Me.GridColumn8, Me.GridColumn36, Me.GridColumn37, Me.GridColumn38})
        Me.GridViewDokumanListesi.GridControl = Me.GridControl2
        Me.GridViewDokumanListesi.Name = "GridViewDokumanListesi"
        Me.GridViewDokumanListesi.OptionsView.ColumnAutoWidth = False
        Me.GridViewDokumanListesi.OptionsView.ShowGroupPanel = False
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "No"
        Me.GridColumn24.FieldName = "DOKID"
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.OptionsColumn.AllowEdit = False
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 0
        Me.GridColumn24.Width = 110
        '
        'GridColumn25
        '
        Me.GridColumn25.Caption = "Dosya Adı"
        Me.GridColumn25.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.GridColumn25.FieldName = "DOKADI"
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.Visible = True
        Me.GridColumn25.VisibleIndex = 1
        Me.GridColumn25.Width = 110
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "Uzantı"
        Me.GridColumn26.FieldName = "DOKUZANTI"
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.OptionsColumn.AllowEdit = False
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 2
        Me.GridColumn26.Width = 110
        '
        'GridColumn27
        '
        Me.GridColumn27.Caption = "Tip"
        Me.GridColumn27.FieldName = "DOKTIPI"
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.OptionsColumn.AllowEdit = False
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 3
        Me.GridColumn27.Width = 110
        '
        'GridColumn28
        '
        Me.GridColumn28.Caption = "Açıklama"
        Me.GridColumn28.FieldName = "DOKACIK"
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.OptionsColumn.AllowEdit = False
        Me.GridColumn28.Visible = True
        Me.GridColumn28.VisibleIndex = 4
        Me.GridColumn28.Width = 110
        '
        'GridColumn29
        '
        Me.GridColumn29.Caption = "Ekleyen"
        Me.GridColumn29.FieldName = "DOKEKLEYEN"
        Me.GridColumn29.Name = "GridColumn29"
        Me.GridColumn29.OptionsColumn.AllowEdit = False
        Me.GridColumn29.Visible = True
        Me.GridColumn29.VisibleIndex = 5
        Me.GridColumn29.Width = 110
        '
        'GridColumn30
        '
        Me.GridColumn30.Caption = "Tarih"
        Me.GridColumn30.FieldName = "DOKTARIH"
        Me.GridColumn30.Name = "GridColumn30"
        Me.GridColumn30.OptionsColumn.AllowEdit = False
        Me.GridColumn30.Visible = True
        Me.GridColumn30.VisibleIndex = 6
        Me.GridColumn30.Width = 110
        '
        'GridColumn31
        '
        Me.GridColumn31.Caption = "Boyut (KB)"
        Me.GridColumn31.FieldName = "DOKBOYUT"
        Me.GridColumn31.Name = "GridColumn31"
        Me.GridColumn31.OptionsColumn.AllowEdit = False
        Me.GridColumn31.Visible = True
        Me.GridColumn31.VisibleIndex = 7
        Me.GridColumn31.Width = 110
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Dosya"
        Me.GridColumn8.FieldName = "DOKDOSYA"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.ShowInCustomizationForm = False
        Me.GridColumn8.Width = 110
        '
        'GridColumn36
        '
        Me.GridColumn36.Caption = "Kod"
        Me.GridColumn36.FieldName = "DOKKOD1"
        Me.GridColumn36.Name = "GridColumn36"
        Me.GridColumn36.OptionsColumn.AllowEdit = False
        Me.GridColumn36.Width = 110
        '
        'GridColumn37
        '
        Me.GridColumn37.Caption = "Modül"
        Me.GridColumn37.FieldName = "DOKMODUL"
        Me.GridColumn37.Name = "GridColumn37"
        Me.GridColumn37.OptionsColumn.AllowEdit = False
        Me.GridColumn37.Width = 110
        '
        'GridColumn38
        '
        Me.GridColumn38.Caption = "Konu"
        Me.GridColumn38.FieldName = "DOKKONU"
        Me.GridColumn38.Name = "GridColumn38"
        Me.GridColumn38.OptionsColumn.AllowEdit = False
        Me.GridColumn38.Width = 110
        '
        'GridControl6
        '
        Me.GridControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl6.Location = New System.Drawing.Point(0, 0)
        Me.GridControl6.MainView = Me.GridViewAktivite
        Me.GridControl6.Name = "GridControl6"
        Me.GridControl6.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secKullanici, Me.RepositoryItemCheckEdit1, Me.RepositoryItemCheckEdit3, Me.RepositoryItemMemoEdit1})
        Me.GridControl6.Size = New System.Drawing.Size(1266, 400)
        Me.GridControl6.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewAktivite})
        '
        'GridViewAktivite
        '
        Me.GridViewAktivite.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn39, Me.GridColumn40, Me.GridColumn41, Me.GridColumn42, Me.GridColumn43, Me.GridColumn44, Me.GridColumn45, Me.GridColumn46, Me.GridColumn47, Me.GridColumn48, Me.GridColumn49, Me.GridColumn50, Me.GridColumn51, Me.GridColumn52, Me.GridColumn53, Me.GridColumn54, Me.GridColumn55, Me.GridColumn56, Me.GridColumn57, Me.GridColumn58, Me.GridColumn59, Me.GridColumn60, Me.GridColumn61})
        Me.GridViewAktivite.GridControl = Me.GridControl6
        Me.GridViewAktivite.Name = "GridViewAktivite"
        Me.GridViewAktivite.OptionsBehavior.Editable = False
        Me.GridViewAktivite.OptionsView.ColumnAutoWidth = False
        Me.GridViewAktivite.OptionsView.ShowGroupPanel = False
        '
        'GridColumn39
        '
        Me.GridColumn39.Caption = "Tip"
        Me.GridColumn39.FieldName = "AKTTIP"
        Me.GridColumn39.Name = "GridColumn39"
        Me.GridColumn39.Visible = True
        Me.GridColumn39.VisibleIndex = 0
        Me.GridColumn39.Width = 110
        '
        'GridColumn40
        '
        Me.GridColumn40.Caption = "Tarih"
        Me.GridColumn40.FieldName = "TEKAKTTAR"
        Me.GridColumn40.Name = "GridColumn40"
        Me.GridColumn40.Visible = True
        Me.GridColumn40.VisibleIndex = 1
        Me.GridColumn40.Width = 110
        '
        'GridColumn41
        '
        Me.GridColumn41.Caption = "Durum"
        Me.GridColumn41.FieldName = "TEKAKTDURUMU"
        Me.GridColumn41.Name = "GridColumn41"
        Me.GridColumn41.Visible = True
        Me.GridColumn41.VisibleIndex = 2
        Me.GridColumn41.Width = 110
        '
        'GridColumn42
        '
        Me.GridColumn42.Caption = "Not"
        Me.GridColumn42.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.GridColumn42.FieldName = "TEKAKTNOT"
        Me.GridColumn42.Name = "GridColumn42"
        Me.GridColumn42.Visible = True
        Me.GridColumn42.VisibleIndex = 3
        Me.GridColumn42.Width = 110
        '
        'GridColumn43
        '
        Me.GridColumn43.Caption = "Cari Kodu"
        Me.GridColumn43.FieldName = "CARKOD"
        Me.GridColumn43.Name = "GridColumn43"
        Me.GridColumn43.Visible = True
        Me.GridColumn43.VisibleIndex = 4
        Me.GridColumn43.Width = 110
        '
        'GridColumn44
        '
        Me.GridColumn44.Caption = "Cari Ünvan"
        Me.GridColumn44.FieldName = "CARUNVAN"
        Me.GridColumn44.Name = "GridColumn44"
        Me.GridColumn44.Visible = True
        Me.GridColumn44.VisibleIndex = 5
        Me.GridColumn44.Width = 110
        '
        'GridColumn45
        '
        Me.GridColumn45.Caption = "Hatırlat"
        Me.GridColumn45.ColumnEdit = Me.RepositoryItemCheckEdit3
        Me.GridColumn45.FieldName = "TEKAKTHATIRLAT"
        Me.GridColumn45.Name = "GridColumn45"
        Me.GridColumn45.Visible = True
        Me.GridColumn45.VisibleIndex = 6
        Me.GridColumn45.Width = 110
        '
        'GridColumn46
        '
        Me.GridColumn46.Caption = "Hatırlatma Tarihi"
        Me.GridColumn46.FieldName = "TEKAKTHATTAR"
        Me.GridColumn46.Name = "GridColumn46"
        Me.GridColumn46.Visible = True
        Me.GridColumn46.VisibleIndex = 7
        Me.GridColumn46.Width = 110
        '
        'GridColumn47
        '
        Me.GridColumn47.Caption = "Hatırlatma Notu"
        Me.GridColumn47.FieldName = "TEKAKTHATNOT"
        Me.GridColumn47.Name = "GridColumn47"
        Me.GridColumn47.Visible = True
        Me.GridColumn47.VisibleIndex = 8
        Me.GridColumn47.Width = 110
        '
        'GridColumn48
        '
        Me.GridColumn48.Caption = "Tamamlandı"
        Me.GridColumn48.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.GridColumn48.FieldName = "TEKAKTTAMAM"
        Me.GridColumn48.Name = "GridColumn48"
        Me.GridColumn48.Visible = True
        Me.GridColumn48.VisibleIndex = 9
        Me.GridColumn48.Width = 110
        '
        'GridColumn49
        '
        Me.GridColumn49.Caption = "Yorum"
        Me.GridColumn49.FieldName = "YORUM"
        Me.GridColumn49.Name = "GridColumn49"
        Me.GridColumn49.Visible = True
        Me.GridColumn49.VisibleIndex = 10
        Me.GridColumn49.Width = 110
        '
        'GridColumn50
        '
        Me.GridColumn50.Caption = "Ülke"
        Me.GridColumn50.FieldName = "ADRULKE"
        Me.GridColumn50.Name = "GridColumn50"
        Me.GridColumn50.Visible = True
        Me.GridColumn50.VisibleIndex = 11
        Me.GridColumn50.Width = 110
        '
        'GridColumn51
        '
        Me.GridColumn51.Caption = "İl"
        Me.GridColumn51.FieldName = "ADRIL"
        Me.GridColumn51.Name = "GridColumn51"
        Me.GridColumn51.Visible = True
        Me.GridColumn51.VisibleIndex = 12
        Me.GridColumn51.Width = 110
        '
        'GridColumn52
        '
        Me.GridColumn52.Caption = "İlçe"
        Me.GridColumn52.FieldName = "ADRILCE"
        Me.GridColumn52.Name = "GridColumn52"
        Me.GridColumn52.Visible = True
        Me.GridColumn52.VisibleIndex = 13
        Me.GridColumn52.Width = 110
        '
        'GridColumn53
        '
        Me.GridColumn53.Caption = "Ekleyen"
        Me.GridColumn53.ColumnEdit = Me.secKullanici
        Me.GridColumn53.FieldName = "TEKAKTEKLEYEN"
        Me.GridColumn53.Name = "GridColumn53"
        Me.GridColumn53.Visible = True
        Me.GridColumn53.VisibleIndex = 14
        Me.GridColumn53.Width = 110
        '
        'GridColumn54
        '
        Me.GridColumn54.Caption = "Güncelleyen"
        Me.GridColumn54.ColumnEdit = Me.secKullanici
        Me.GridColumn54.FieldName = "TEKAKTGUNCELLEYEN"
        Me.GridColumn54.Name = "GridColumn54"
        Me.GridColumn54.Visible = True
        Me.GridColumn54.VisibleIndex = 15
        Me.GridColumn54.Width = 110
        '
        'GridColumn55
        '
        Me.GridColumn55.Caption = "Ekleme Tarihi"
        Me.GridColumn55.FieldName = "TEKAKTEKLEMETAR"
        Me.GridColumn55.Name = "GridColumn55"
        Me.GridColumn55.Width = 110
        '
        'GridColumn56
        '
        Me.GridColumn56.Caption = "Güncelleme Tarihi"
        Me.GridColumn56.FieldName = "TEKAKTGUNCELLEMETAR"
        Me.GridColumn56.Name = "GridColumn56"
        Me.GridColumn56.Width = 110
        '
        'GridColumn57
        '
        Me.GridColumn57.Caption = "Mesaj"
        Me.GridColumn57.FieldName = "TEKAKTOKMESAJ"
        Me.GridColumn57.Name = "GridColumn57"
        Me.GridColumn57.Width = 110
        '
        'GridColumn58
        '
        Me.GridColumn58.Caption = "Kod"
        Me.GridColumn58.FieldName = "TEKAKTKOD"
        Me.GridColumn58.Name = "GridColumn58"
        Me.GridColumn58.Width = 110
        '
        'GridColumn59
        '
        Me.GridColumn59.Caption = "Ref No"
        Me.GridColumn59.FieldName = "TEKAKTREFNO"
        Me.GridColumn59.Name = "GridColumn59"
        Me.GridColumn59.Width = 110
        '
        'GridColumn60
        '
        Me.GridColumn60.Caption = "Sıra No"
        Me.GridColumn60.FieldName = "TEKAKTSIRANO"
        Me.GridColumn60.Name = "GridColumn60"
        Me.GridColumn60.Width = 110
        '
        'GridColumn61
        '
        Me.GridColumn61.Caption = "Modül"
        Me.GridColumn61.FieldName = "TEKAKTMODUL"
        Me.GridColumn61.Name = "GridColumn61"
        Me.GridColumn61.Width = 110
        '
        'GridControl5
        '
        Me.GridControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl5.Location = New System.Drawing.Point(0, 0)
        Me.GridControl5.MainView = Me.GridViewHesapDokumu
        Me.GridControl5.Name = "GridControl5"
        Me.GridControl5.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secmodul, Me.secGCFlagMuh, Me.RepositoryItemCheckEdit2})
        Me.GridControl5.Size = New System.Drawing.Size(1266, 400)
        Me.GridControl5.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewHesapDokumu, Me.GridView7})
        '
        'GridViewHesapDokumu
        '
        Me.GridViewHesapDokumu.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn62, Me.GridColumn63, Me.GridColumn64, Me.GridColumn65, Me.GridColumn66, Me.GridColumn67, Me.GridColumn68, Me.GridColumn69, Me.GridColumn70, Me.GridColumn71, Me.GridColumn72, Me.GridColumn73, Me.GridColumn74, Me.GridColumn75, Me.colHesapBakiye, Me.colHesapDovizKodu, Me.colHesapDovizTuru, Me.colHesapDovizKuru, Me.colHesapDovizTutari, Me.colHesapDovizBorc, Me.colHesapDovizAlacak, Me.colHesapDovizBakiye, Me.GridColumn76, Me.GridColumn77, Me.GridColumn78, Me.GridColumn80})
        Me.GridViewHesapDokumu.GridControl = Me.GridControl5
        Me.GridViewHesapDokumu.Name = "GridViewHesapDokumu"
        Me.GridViewHesapDokumu.OptionsBehavior.Editable = False
        Me.GridViewHesapDokumu.OptionsView.ColumnAutoWidth = False
        Me.GridViewHesapDokumu.OptionsView.ShowGroupPanel = False
        '
        'GridView7
        '
        Me.GridView7.GridControl = Me.GridControl5
        Me.GridView7.Name = "GridView7"
        '
        'GridColumn62
        '
        Me.GridColumn62.Caption = "Tarih"
        Me.GridColumn62.FieldName = "CARHARTAR"
        Me.GridColumn62.Name = "GridColumn62"
        Me.GridColumn62.Visible = True
        Me.GridColumn62.VisibleIndex = 0
        Me.GridColumn62.Width = 110
        '
        'GridColumn63
        '
        Me.GridColumn63.Caption = "Vade Tarihi"
        Me.GridColumn63.FieldName = "CARHARVADETAR"
        Me.GridColumn63.Name = "GridColumn63"
        Me.GridColumn63.Visible = True
        Me.GridColumn63.VisibleIndex = 1
        Me.GridColumn63.Width = 110
        '
        'GridColumn64
        '
        Me.GridColumn64.Caption = "İşlem Tipi"
        Me.GridColumn64.FieldName = "CARHARISTIPKOD"
        Me.GridColumn64.Name = "GridColumn64"
        Me.GridColumn64.Visible = True
        Me.GridColumn64.VisibleIndex = 2
        Me.GridColumn64.Width = 110
        '
        'GridColumn65
        '
        Me.GridColumn65.Caption = "Evrak No"
        Me.GridColumn65.FieldName = "CARHAREVRAKNO"
        Me.GridColumn65.Name = "GridColumn65"
        Me.GridColumn65.Visible = True
        Me.GridColumn65.VisibleIndex = 3
        Me.GridColumn65.Width = 110
        '
        'GridColumn66
        '
        Me.GridColumn66.Caption = "Açıklama"
        Me.GridColumn66.FieldName = "CARHARACIKLAMA"
        Me.GridColumn66.Name = "GridColumn66"
        Me.GridColumn66.Visible = True
        Me.GridColumn66.VisibleIndex = 4
        Me.GridColumn66.Width = 110
        '
        'GridColumn67
        '
        Me.GridColumn67.Caption = "Açıklama 1"
        Me.GridColumn67.FieldName = "CARHARACIKLAMA1"
        Me.GridColumn67.Name = "GridColumn67"
        Me.GridColumn67.Width = 110
        '
        'GridColumn68
        '
        Me.GridColumn68.Caption = "Açıklama 2"
        Me.GridColumn68.FieldName = "CARHARACIKLAMA2"
        Me.GridColumn68.Name = "GridColumn68"
        Me.GridColumn68.Width = 110
        '
        'GridColumn69
        '
        Me.GridColumn69.Caption = "Açıklama 3"
        Me.GridColumn69.FieldName = "CARHARACIKLAMA3"
        Me.GridColumn69.Name = "GridColumn69"
        Me.GridColumn69.Width = 110
        '
        'GridColumn70
        '
        Me.GridColumn70.Caption = "Kaynak"
        Me.GridColumn70.ColumnEdit = Me.secmodul
        Me.GridColumn70.FieldName = "CARHARKAYNAK"
        Me.GridColumn70.Name = "GridColumn70"
        Me.GridColumn70.Visible = True
        Me.GridColumn70.VisibleIndex = 5
        Me.GridColumn70.Width = 110
        '
        'GridColumn71
        '
        Me.GridColumn71.Caption = "Borç / Alacak"
        Me.GridColumn71.ColumnEdit = Me.secGCFlagMuh
        Me.GridColumn71.FieldName = "CARHARGCFLAG"
        Me.GridColumn71.Name = "GridColumn71"
        Me.GridColumn71.Visible = True
        Me.GridColumn71.VisibleIndex = 6
        Me.GridColumn71.Width = 110
        '
        'GridColumn72
        '
        Me.GridColumn72.Caption = "İade"
        Me.GridColumn72.ColumnEdit = Me.RepositoryItemCheckEdit2
        Me.GridColumn72.FieldName = "CARHARIADEFLAGBIT"
        Me.GridColumn72.Name = "GridColumn72"
        Me.GridColumn72.Visible = True
        Me.GridColumn72.VisibleIndex = 7
        Me.GridColumn72.Width = 110
        '
        'GridColumn73
        '
        Me.GridColumn73.Caption = "KDV Tutarı"
        Me.GridColumn73.FieldName = "CARHARKDVTUTAR"
        Me.GridColumn73.Name = "GridColumn73"
        Me.GridColumn73.Visible = True
        Me.GridColumn73.VisibleIndex = 8
        Me.GridColumn73.Width = 110
        '
        'GridColumn74
        '
        Me.GridColumn74.Caption = "Borç"
        Me.GridColumn74.FieldName = "BORC"
        Me.GridColumn74.Name = "GridColumn74"
        Me.GridColumn74.Visible = True
        Me.GridColumn74.VisibleIndex = 9
        Me.GridColumn74.Width = 110
        '
        'GridColumn75
        '
        Me.GridColumn75.Caption = "Alacak"
        Me.GridColumn75.FieldName = "ALACAK"
        Me.GridColumn75.Name = "GridColumn75"
        Me.GridColumn75.Visible = True
        Me.GridColumn75.VisibleIndex = 10
        Me.GridColumn75.Width = 110
        '
        'colHesapBakiye
        '
        Me.colHesapBakiye.Caption = "Bakiye"
        Me.colHesapBakiye.FieldName = "BAKIYE"
        Me.colHesapBakiye.Name = "colHesapBakiye"
        Me.colHesapBakiye.Visible = True
        Me.colHesapBakiye.VisibleIndex = 11
        Me.colHesapBakiye.Width = 110
        '
        'colHesapDovizKodu
        '
        Me.colHesapDovizKodu.Caption = "Döviz Kodu"
        Me.colHesapDovizKodu.FieldName = "CARHARDOVKOD"
        Me.colHesapDovizKodu.Name = "colHesapDovizKodu"
        Me.colHesapDovizKodu.Visible = True
        Me.colHesapDovizKodu.VisibleIndex = 12
        Me.colHesapDovizKodu.Width = 110
        '
        'colHesapDovizTuru
        '
        Me.colHesapDovizTuru.Caption = "Döviz Türü"
        Me.colHesapDovizTuru.FieldName = "CARHARDOVTUR"
        Me.colHesapDovizTuru.Name = "colHesapDovizTuru"
        Me.colHesapDovizTuru.Visible = True
        Me.colHesapDovizTuru.VisibleIndex = 13
        Me.colHesapDovizTuru.Width = 110
        '
        'colHesapDovizKuru
        '
        Me.colHesapDovizKuru.Caption = "Döviz Kuru"
        Me.colHesapDovizKuru.FieldName = "CARHARDOVKUR"
        Me.colHesapDovizKuru.Name = "colHesapDovizKuru"
        Me.colHesapDovizKuru.Visible = True
        Me.colHesapDovizKuru.VisibleIndex = 14
        Me.colHesapDovizKuru.Width = 110
        '
        'colHesapDovizTutari
        '
        Me.colHesapDovizTutari.Caption = "Döviz Tutarı"
        Me.colHesapDovizTutari.FieldName = "CARHARDOVTUTAR"
        Me.colHesapDovizTutari.Name = "colHesapDovizTutari"
        Me.colHesapDovizTutari.Visible = True
        Me.colHesapDovizTutari.VisibleIndex = 15
        Me.colHesapDovizTutari.Width = 110
        '
        'colHesapDovizBorc
        '
        Me.colHesapDovizBorc.Caption = "Döviz Borç"
        Me.colHesapDovizBorc.FieldName = "DOVBORCTUTAR"
        Me.colHesapDovizBorc.Name = "colHesapDovizBorc"
        Me.colHesapDovizBorc.Visible = True
        Me.colHesapDovizBorc.VisibleIndex = 16
        Me.colHesapDovizBorc.Width = 110
        '
        'colHesapDovizAlacak
        '
        Me.colHesapDovizAlacak.Caption = "Döviz Alacak"
        Me.colHesapDovizAlacak.FieldName = "DOVALACAKTUTAR"
        Me.colHesapDovizAlacak.Name = "colHesapDovizAlacak"
        Me.colHesapDovizAlacak.Visible = True
        Me.colHesapDovizAlacak.VisibleIndex = 17
        Me.colHesapDovizAlacak.Width = 110
        '
        'colHesapDovizBakiye
        '
        Me.colHesapDovizBakiye.Caption = "Döviz Bakiye"
        Me.colHesapDovizBakiye.FieldName = "DOVBAKIYE"
        Me.colHesapDovizBakiye.Name = "colHesapDovizBakiye"
        Me.colHesapDovizBakiye.Visible = True
        Me.colHesapDovizBakiye.VisibleIndex = 18
        Me.colHesapDovizBakiye.Width = 110
        '
        'GridColumn76
        '
        Me.GridColumn76.Caption = "Ref No"
        Me.GridColumn76.FieldName = "CARHARREFNO"
        Me.GridColumn76.Name = "GridColumn76"
        Me.GridColumn76.Width = 110
        '
        'GridColumn77
        '
        Me.GridColumn77.Caption = "Sıra No"
        Me.GridColumn77.FieldName = "CARHARSIRANO"
        Me.GridColumn77.Name = "GridColumn77"
        Me.GridColumn77.Width = 110
        '
        'GridColumn78
        '
        Me.GridColumn78.Caption = "Fatura Ref No"
        Me.GridColumn78.FieldName = "FATFISREFNO"
        Me.GridColumn78.Name = "GridColumn78"
        Me.GridColumn78.Width = 110
        '
        'GridColumn80
        '
        Me.GridColumn80.Caption = "Satır Tipi"
        Me.GridColumn80.FieldName = "SATIRTIPI"
        Me.GridColumn80.Name = "GridColumn80"
        Me.GridColumn80.Width = 110
        '
        'GridControl3
        '
        Me.GridControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl3.Location = New System.Drawing.Point(0, 0)
        Me.GridControl3.MainView = Me.GridViewSiparis
        Me.GridControl3.Name = "GridControl3"
        Me.GridControl3.Size = New System.Drawing.Size(1266, 400)
        Me.GridControl3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSiparis})
        '
        'GridViewSiparis
        '
        Me.GridViewSiparis.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn81, Me.GridColumn82, Me.GridColumn83, Me.GridColumn84, Me.GridColumn85, Me.GridColumn86, Me.GridColumn87, Me.GridColumn88, Me.GridColumn89, Me.GridColumn90, Me.colSIPHARFIYAT, Me.colSIPHARTUTAR, Me.colSIPHARDOVKOD, Me.colSIPHARDOVFIYAT, Me.colSIPHARDOVTUTAR, Me.colSIPHARDOVKUR, Me.colSIPHARKDVYUZ, Me.colSIPHARKDVTUTAR, Me.colSIPHARTOPLAMTUT, Me.GridColumn91, Me.GridColumn92, Me.GridColumn93, Me.GridColumn94})
        Me.GridViewSiparis.GridControl = Me.GridControl3
        Me.GridViewSiparis.Name = "GridViewSiparis"
        Me.GridViewSiparis.OptionsBehavior.Editable = False
        Me.GridViewSiparis.OptionsView.ColumnAutoWidth = False
        Me.GridViewSiparis.OptionsView.ShowGroupPanel = False
        '
        'GridColumn81
        '
        Me.GridColumn81.Caption = "Fiş Tipi"
        Me.GridColumn81.FieldName = "FISTIP"
        Me.GridColumn81.Name = "GridColumn81"
        Me.GridColumn81.Visible = True
        Me.GridColumn81.VisibleIndex = 0
        Me.GridColumn81.Width = 110
        '
        'GridColumn82
        '
        Me.GridColumn82.Caption = "Tarih"
        Me.GridColumn82.FieldName = "SIPHARTAR"
        Me.GridColumn82.Name = "GridColumn82"
        Me.GridColumn82.Visible = True
        Me.GridColumn82.VisibleIndex = 1
        Me.GridColumn82.Width = 110
        '
        'GridColumn83
        '
        Me.GridColumn83.Caption = "Evrak No"
        Me.GridColumn83.FieldName = "SIPHAREVRAKNO"
        Me.GridColumn83.Name = "GridColumn83"
        Me.GridColumn83.Visible = True
        Me.GridColumn83.VisibleIndex = 2
        Me.GridColumn83.Width = 110
        '
        'GridColumn84
        '
        Me.GridColumn84.Caption = "Cari Kodu"
        Me.GridColumn84.FieldName = "SIPFISCARKOD"
        Me.GridColumn84.Name = "GridColumn84"
        Me.GridColumn84.Width = 110
        '
        'GridColumn85
        '
        Me.GridColumn85.Caption = "Cari Ünvan"
        Me.GridColumn85.FieldName = "SIPFISCARUNVAN"
        Me.GridColumn85.Name = "GridColumn85"
        Me.GridColumn85.Width = 110
        '
        'GridColumn86
        '
        Me.GridColumn86.Caption = "Stok Kodu"
        Me.GridColumn86.FieldName = "SIPHARSTKKOD"
        Me.GridColumn86.Name = "GridColumn86"
        Me.GridColumn86.Visible = True
        Me.GridColumn86.VisibleIndex = 3
        Me.GridColumn86.Width = 110
        '
        'GridColumn87
        '
        Me.GridColumn87.Caption = "Stok Cinsi"
        Me.GridColumn87.FieldName = "SIPHARSTKCINS"
        Me.GridColumn87.Name = "GridColumn87"
        Me.GridColumn87.Visible = True
        Me.GridColumn87.VisibleIndex = 4
        Me.GridColumn87.Width = 110
        '
        'GridColumn88
        '
        Me.GridColumn88.Caption = "Birim"
        Me.GridColumn88.FieldName = "SIPHARSTKBRM"
        Me.GridColumn88.Name = "GridColumn88"
        Me.GridColumn88.Visible = True
        Me.GridColumn88.VisibleIndex = 5
        Me.GridColumn88.Width = 110
        '
        'GridColumn89
        '
        Me.GridColumn89.Caption = "Depo"
        Me.GridColumn89.FieldName = "SIPHARDEPOKOD"
        Me.GridColumn89.Name = "GridColumn89"
        Me.GridColumn89.Visible = True
        Me.GridColumn89.VisibleIndex = 6
        Me.GridColumn89.Width = 110
        '
        'GridColumn90
        '
        Me.GridColumn90.Caption = "Miktar"
        Me.GridColumn90.FieldName = "SIPHARMIKTAR"
        Me.GridColumn90.Name = "GridColumn90"
        Me.GridColumn90.Visible = True
        Me.GridColumn90.VisibleIndex = 7
        Me.GridColumn90.Width = 110
        '
        'colSIPHARFIYAT
        '
        Me.colSIPHARFIYAT.Caption = "Fiyat"
        Me.colSIPHARFIYAT.FieldName = "SIPHARFIYAT"
        Me.colSIPHARFIYAT.Name = "colSIPHARFIYAT"
        Me.colSIPHARFIYAT.Visible = True
        Me.colSIPHARFIYAT.VisibleIndex = 8
        Me.colSIPHARFIYAT.Width = 110
        '
        'colSIPHARTUTAR
        '
        Me.colSIPHARTUTAR.Caption = "Tutar"
        Me.colSIPHARTUTAR.FieldName = "SIPHARTUTAR"
        Me.colSIPHARTUTAR.Name = "colSIPHARTUTAR"
        Me.colSIPHARTUTAR.Visible = True
        Me.colSIPHARTUTAR.VisibleIndex = 9
        Me.colSIPHARTUTAR.Width = 110
        '
        'colSIPHARDOVKOD
        '
        Me.colSIPHARDOVKOD.Caption = "Döviz Kodu"
        Me.colSIPHARDOVKOD.FieldName = "SIPHARDOVKOD"
        Me.colSIPHARDOVKOD.Name = "colSIPHARDOVKOD"
        Me.colSIPHARDOVKOD.Width = 110
        '
        'colSIPHARDOVFIYAT
        '
        Me.colSIPHARDOVFIYAT.Caption = "Döviz Fiyat"
        Me.colSIPHARDOVFIYAT.FieldName = "SIPHARDOVFIYAT"
        Me.colSIPHARDOVFIYAT.Name = "colSIPHARDOVFIYAT"
        Me.colSIPHARDOVFIYAT.Width = 110
        '
        'colSIPHARDOVTUTAR
        '
        Me.colSIPHARDOVTUTAR.Caption = "Döviz Tutar"
        Me.colSIPHARDOVTUTAR.FieldName = "SIPHARDOVTUTAR"
        Me.colSIPHARDOVTUTAR.Name = "colSIPHARDOVTUTAR"
        Me.colSIPHARDOVTUTAR.Width = 110
        '
        'colSIPHARDOVKUR
        '
        Me.colSIPHARDOVKUR.Caption = "Döviz Kuru"
        Me.colSIPHARDOVKUR.FieldName = "SIPHARDOVKUR"
        Me.colSIPHARDOVKUR.Name = "colSIPHARDOVKUR"
        Me.colSIPHARDOVKUR.Width = 110
        '
        'colSIPHARKDVYUZ
        '
        Me.colSIPHARKDVYUZ.Caption = "KDV %"
        Me.colSIPHARKDVYUZ.FieldName = "SIPHARKDVYUZ"
        Me.colSIPHARKDVYUZ.Name = "colSIPHARKDVYUZ"
        Me.colSIPHARKDVYUZ.Visible = True
        Me.colSIPHARKDVYUZ.VisibleIndex = 10
        Me.colSIPHARKDVYUZ.Width = 110
        '
        'colSIPHARKDVTUTAR
        '
        Me.colSIPHARKDVTUTAR.Caption = "KDV Tutarı"
        Me.colSIPHARKDVTUTAR.FieldName = "SIPHARKDVTUTAR"
        Me.colSIPHARKDVTUTAR.Name = "colSIPHARKDVTUTAR"
        Me.colSIPHARKDVTUTAR.Width = 110
        '
        'colSIPHARTOPLAMTUT
        '
        Me.colSIPHARTOPLAMTUT.Caption = "Toplam"
        Me.colSIPHARTOPLAMTUT.FieldName = "SIPHARTOPLAMTUT"
        Me.colSIPHARTOPLAMTUT.Name = "colSIPHARTOPLAMTUT"
        Me.colSIPHARTOPLAMTUT.Visible = True
        Me.colSIPHARTOPLAMTUT.VisibleIndex = 11
        Me.colSIPHARTOPLAMTUT.Width = 110
        '
        'GridColumn91
        '
        Me.GridColumn91.Caption = "Vade Tarihi"
        Me.GridColumn91.FieldName = "SIPHARVADETAR"
        Me.GridColumn91.Name = "GridColumn91"
        Me.GridColumn91.Visible = True
        Me.GridColumn91.VisibleIndex = 12
        Me.GridColumn91.Width = 110
        '
        'GridColumn92
        '
        Me.GridColumn92.Caption = "Teslim Miktarı"
        Me.GridColumn92.FieldName = "SIPHARTESMIKTAR"
        Me.GridColumn92.Name = "GridColumn92"
        Me.GridColumn92.Visible = True
        Me.GridColumn92.VisibleIndex = 13
        Me.GridColumn92.Width = 110
        '
        'GridColumn93
        '
        Me.GridColumn93.Caption = "Kalan Miktar"
        Me.GridColumn93.FieldName = "SIPHARKALMIKTAR"
        Me.GridColumn93.Name = "GridColumn93"
        Me.GridColumn93.Visible = True
        Me.GridColumn93.VisibleIndex = 14
        Me.GridColumn93.Width = 110
        '
        'GridColumn94
        '
        Me.GridColumn94.Caption = "Ref No"
        Me.GridColumn94.FieldName = "SIPHARREFNO"
        Me.GridColumn94.Name = "GridColumn94"
        Me.GridColumn94.Width = 110
        '
        'GridControl8
        '
        Me.GridControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl8.Location = New System.Drawing.Point(0, 0)
        Me.GridControl8.MainView = Me.GridViewSevkiyat
        Me.GridControl8.Name = "GridControl8"
        Me.GridControl8.Size = New System.Drawing.Size(1266, 400)
        Me.GridControl8.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSevkiyat, Me.GridView9})
        '
        'GridViewSevkiyat
        '
        Me.GridViewSevkiyat.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn95, Me.GridColumn96, Me.GridColumn97, Me.GridColumn98, Me.GridColumn99, Me.GridColumn100, Me.GridColumn101, Me.GridColumn102, Me.GridColumn103})
        Me.GridViewSevkiyat.GridControl = Me.GridControl8
        Me.GridViewSevkiyat.Name = "GridViewSevkiyat"
        Me.GridViewSevkiyat.OptionsBehavior.Editable = False
        Me.GridViewSevkiyat.OptionsView.ColumnAutoWidth = False
        Me.GridViewSevkiyat.OptionsView.ShowGroupPanel = False
        '
        'GridView9
        '
        Me.GridView9.GridControl = Me.GridControl8
        Me.GridView9.Name = "GridView9"
        '
        'GridColumn95
        '
        Me.GridColumn95.Caption = "Tarih"
        Me.GridColumn95.FieldName = "IRSHARTAR"
        Me.GridColumn95.Name = "GridColumn95"
        Me.GridColumn95.Visible = True
        Me.GridColumn95.VisibleIndex = 0
        Me.GridColumn95.Width = 110
        '
        'GridColumn96
        '
        Me.GridColumn96.Caption = "Stok Kodu"
        Me.GridColumn96.FieldName = "IRSHARSTKKOD"
        Me.GridColumn96.Name = "GridColumn96"
        Me.GridColumn96.Visible = True
        Me.GridColumn96.VisibleIndex = 1
        Me.GridColumn96.Width = 110
        '
        'GridColumn97
        '
        Me.GridColumn97.Caption = "Stok Cinsi"
        Me.GridColumn97.FieldName = "IRSHARSTKCINS"
        Me.GridColumn97.Name = "GridColumn97"
        Me.GridColumn97.Visible = True
        Me.GridColumn97.VisibleIndex = 2
        Me.GridColumn97.Width = 110
        '
        'GridColumn98
        '
        Me.GridColumn98.Caption = "Birim"
        Me.GridColumn98.FieldName = "IRSHARSTKBRM"
        Me.GridColumn98.Name = "GridColumn98"
        Me.GridColumn98.Visible = True
        Me.GridColumn98.VisibleIndex = 3
        Me.GridColumn98.Width = 110
        '
        'GridColumn99
        '
        Me.GridColumn99.Caption = "Miktar"
        Me.GridColumn99.FieldName = "IRSHARMIKTAR"
        Me.GridColumn99.Name = "GridColumn99"
        Me.GridColumn99.Visible = True
        Me.GridColumn99.VisibleIndex = 4
        Me.GridColumn99.Width = 110
        '
        'GridColumn100
        '
        Me.GridColumn100.Caption = "Miktar 2"
        Me.GridColumn100.FieldName = "IRSHARMIKTAR2"
        Me.GridColumn100.Name = "GridColumn100"
        Me.GridColumn100.Visible = True
        Me.GridColumn100.VisibleIndex = 5
        Me.GridColumn100.Width = 110
        '
        'GridColumn101
        '
        Me.GridColumn101.Caption = "Parti No"
        Me.GridColumn101.FieldName = "IRSHARPARTINO"
        Me.GridColumn101.Name = "GridColumn101"
        Me.GridColumn101.Visible = True
        Me.GridColumn101.VisibleIndex = 6
        Me.GridColumn101.Width = 110
        '
        'GridColumn102
        '
        Me.GridColumn102.Caption = "Durum"
        Me.GridColumn102.FieldName = "IRSTIP"
        Me.GridColumn102.Name = "GridColumn102"
        Me.GridColumn102.Visible = True
        Me.GridColumn102.VisibleIndex = 7
        Me.GridColumn102.Width = 110
        '
        'GridColumn103
        '
        Me.GridColumn103.Caption = "Ref No"
        Me.GridColumn103.FieldName = "IRSHARREFNO"
        Me.GridColumn103.Name = "GridColumn103"
        Me.GridColumn103.Width = 110
        '
        'GridControl4
        '
        Me.GridControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl4.Location = New System.Drawing.Point(0, 0)
        Me.GridControl4.MainView = Me.GridViewTeklif
        Me.GridControl4.Name = "GridControl4"
        Me.GridControl4.Size = New System.Drawing.Size(1266, 400)
        Me.GridControl4.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTeklif})
        '
        'GridViewTeklif
        '
        Me.GridViewTeklif.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTEKFISTAR, Me.colTEKFISEVRAKNO, Me.colTEKFISTESLIMATTURU, Me.GridColumn104, Me.GridColumn105, Me.colTEKHARSTKKOD, Me.colTEKHARSTKCINS, Me.colTEKHARMIKTAR, Me.colTEKHARSTKBRM, Me.colTEKHARFIYAT, Me.colTEKHARTUTAR, Me.colTEKHARKDVTUTAR, Me.colTEKFISID})
        Me.GridViewTeklif.GridControl = Me.GridControl4
        Me.GridViewTeklif.Name = "GridViewTeklif"
        Me.GridViewTeklif.OptionsBehavior.Editable = False
        Me.GridViewTeklif.OptionsView.ColumnAutoWidth = False
        Me.GridViewTeklif.OptionsView.ShowGroupPanel = False
        '
        'colTEKFISTAR
        '
        Me.colTEKFISTAR.Caption = "Tarih"
        Me.colTEKFISTAR.FieldName = "TEKFISTAR"
        Me.colTEKFISTAR.Name = "colTEKFISTAR"
        Me.colTEKFISTAR.Visible = True
        Me.colTEKFISTAR.VisibleIndex = 0
        Me.colTEKFISTAR.Width = 110
        '
        'colTEKFISEVRAKNO
        '
        Me.colTEKFISEVRAKNO.Caption = "Evrak No"
        Me.colTEKFISEVRAKNO.FieldName = "TEKFISEVRAKNO"
        Me.colTEKFISEVRAKNO.Name = "colTEKFISEVRAKNO"
        Me.colTEKFISEVRAKNO.Visible = True
        Me.colTEKFISEVRAKNO.VisibleIndex = 1
        Me.colTEKFISEVRAKNO.Width = 110
        '
        'colTEKFISTESLIMATTURU
        '
        Me.colTEKFISTESLIMATTURU.Caption = "Teslimat"
        Me.colTEKFISTESLIMATTURU.FieldName = "TEKFISTESLIMATTURU"
        Me.colTEKFISTESLIMATTURU.Name = "colTEKFISTESLIMATTURU"
        Me.colTEKFISTESLIMATTURU.Visible = True
        Me.colTEKFISTESLIMATTURU.VisibleIndex = 2
        Me.colTEKFISTESLIMATTURU.Width = 110
        '
        'GridColumn104
        '
        Me.GridColumn104.Caption = "Cari Kodu"
        Me.GridColumn104.FieldName = "TEKFISCARKOD"
        Me.GridColumn104.Name = "GridColumn104"
        Me.GridColumn104.Width = 110
        '
        'GridColumn105
        '
        Me.GridColumn105.Caption = "Cari Ünvan"
        Me.GridColumn105.FieldName = "TEKFISCARUNVAN"
        Me.GridColumn105.Name = "GridColumn105"
        Me.GridColumn105.Width = 110
        '
        'colTEKHARSTKKOD
        '
        Me.colTEKHARSTKKOD.Caption = "Stok Kodu"
        Me.colTEKHARSTKKOD.FieldName = "TEKHARSTKKOD"
        Me.colTEKHARSTKKOD.Name = "colTEKHARSTKKOD"
        Me.colTEKHARSTKKOD.Visible = True
        Me.colTEKHARSTKKOD.VisibleIndex = 3
        Me.colTEKHARSTKKOD.Width = 110
        '
        'colTEKHARSTKCINS
        '
        Me.colTEKHARSTKCINS.Caption = "Stok Cinsi"
        Me.colTEKHARSTKCINS.FieldName = "TEKHARSTKCINS"
        Me.colTEKHARSTKCINS.Name = "colTEKHARSTKCINS"
        Me.colTEKHARSTKCINS.Visible = True
        Me.colTEKHARSTKCINS.VisibleIndex = 4
        Me.colTEKHARSTKCINS.Width = 110
        '
        'colTEKHARMIKTAR
        '
        Me.colTEKHARMIKTAR.Caption = "Miktar"
        Me.colTEKHARMIKTAR.FieldName = "TEKHARMIKTAR"
        Me.colTEKHARMIKTAR.Name = "colTEKHARMIKTAR"
        Me.colTEKHARMIKTAR.Visible = True
        Me.colTEKHARMIKTAR.VisibleIndex = 5
        Me.colTEKHARMIKTAR.Width = 110
        '
        'colTEKHARSTKBRM
        '
        Me.colTEKHARSTKBRM.Caption = "Birim"
        Me.colTEKHARSTKBRM.FieldName = "TEKHARSTKBRM"
        Me.colTEKHARSTKBRM.Name = "colTEKHARSTKBRM"
        Me.colTEKHARSTKBRM.Visible = True
        Me.colTEKHARSTKBRM.VisibleIndex = 6
        Me.colTEKHARSTKBRM.Width = 110
        '
        'colTEKHARFIYAT
        '
        Me.colTEKHARFIYAT.Caption = "Fiyat"
        Me.colTEKHARFIYAT.FieldName = "TEKHARFIYAT"
        Me.colTEKHARFIYAT.Name = "colTEKHARFIYAT"
        Me.colTEKHARFIYAT.Visible = True
        Me.colTEKHARFIYAT.VisibleIndex = 7
        Me.colTEKHARFIYAT.Width = 110
        '
        'colTEKHARTUTAR
        '
        Me.colTEKHARTUTAR.Caption = "Tutar"
        Me.colTEKHARTUTAR.FieldName = "TEKHARTUTAR"
        Me.colTEKHARTUTAR.Name = "colTEKHARTUTAR"
        Me.colTEKHARTUTAR.Visible = True
        Me.colTEKHARTUTAR.VisibleIndex = 8
        Me.colTEKHARTUTAR.Width = 110
        '
        'colTEKHARKDVTUTAR
        '
        Me.colTEKHARKDVTUTAR.Caption = "KDV Tutarı"
        Me.colTEKHARKDVTUTAR.FieldName = "TEKHARKDVTUTAR"
        Me.colTEKHARKDVTUTAR.Name = "colTEKHARKDVTUTAR"
        Me.colTEKHARKDVTUTAR.Visible = True
        Me.colTEKHARKDVTUTAR.VisibleIndex = 9
        Me.colTEKHARKDVTUTAR.Width = 110
        '
        'colTEKFISID
        '
        Me.colTEKFISID.Caption = "Teklif No"
        Me.colTEKFISID.FieldName = "TEKFISID"
        Me.colTEKFISID.Name = "colTEKFISID"
        Me.colTEKFISID.Width = 110
        '
        'GridControl9
        '
        Me.GridControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl9.Location = New System.Drawing.Point(0, 0)
        Me.GridControl9.MainView = Me.GridViewServis
        Me.GridControl9.Name = "GridControl9"
        Me.GridControl9.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.kategori, Me.secDurum, Me.RepositoryItemToggleSwitch1, Me.secGaranti, Me.temsilci, Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4, Me.RepositoryItemTextEdit5, Me.RepositoryItemLookUpEdit1, Me.RepositoryItemButtonEdit2})
        Me.GridControl9.Size = New System.Drawing.Size(1266, 400)
        Me.GridControl9.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewServis})
        '
        'GridViewServis
        '
        Me.GridViewServis.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn106, Me.GridColumn107, Me.GridColumn108, Me.GridColumn109, Me.GridColumn110, Me.GridColumn111, Me.GridColumn112, Me.GridColumn115, Me.GridColumn116, Me.GridColumn117, Me.GridColumn118, Me.GridColumn119})
        Me.GridViewServis.GridControl = Me.GridControl9
        Me.GridViewServis.Name = "GridViewServis"
        Me.GridViewServis.OptionsBehavior.Editable = False
        Me.GridViewServis.OptionsView.ColumnAutoWidth = False
        Me.GridViewServis.OptionsView.ShowGroupPanel = False
        '
        'GridColumn106
        '
        Me.GridColumn106.Caption = "Servis No"
        Me.GridColumn106.FieldName = "SERID"
        Me.GridColumn106.Name = "GridColumn106"
        Me.GridColumn106.Visible = True
        Me.GridColumn106.VisibleIndex = 0
        Me.GridColumn106.Width = 110
        '
        'GridColumn107
        '
        Me.GridColumn107.Caption = "Tarih"
        Me.GridColumn107.FieldName = "SERTAR"
        Me.GridColumn107.Name = "GridColumn107"
        Me.GridColumn107.Visible = True
        Me.GridColumn107.VisibleIndex = 1
        Me.GridColumn107.Width = 110
        '
        'GridColumn108
        '
        Me.GridColumn108.Caption = "Cari Kodu"
        Me.GridColumn108.FieldName = "SERCARKOD"
        Me.GridColumn108.Name = "GridColumn108"
        Me.GridColumn108.Visible = True
        Me.GridColumn108.VisibleIndex = 2
        Me.GridColumn108.Width = 110
        '
        'GridColumn109
        '
        Me.GridColumn109.Caption = "Kategori"
        Me.GridColumn109.ColumnEdit = Me.kategori
        Me.GridColumn109.FieldName = "SERTIPID"
        Me.GridColumn109.Name = "GridColumn109"
        Me.GridColumn109.Visible = True
        Me.GridColumn109.VisibleIndex = 3
        Me.GridColumn109.Width = 110
        '
        'GridColumn110
        '
        Me.GridColumn110.Caption = "Son Durum"
        Me.GridColumn110.ColumnEdit = Me.secDurum
        Me.GridColumn110.FieldName = "SONDURUM"
        Me.GridColumn110.Name = "GridColumn110"
        Me.GridColumn110.Visible = True
        Me.GridColumn110.VisibleIndex = 4
        Me.GridColumn110.Width = 110
        '
        'GridColumn111
        '
        Me.GridColumn111.Caption = "Kapalı"
        Me.GridColumn111.ColumnEdit = Me.RepositoryItemToggleSwitch1
        Me.GridColumn111.FieldName = "SERFLAG2"
        Me.GridColumn111.Name = "GridColumn111"
        Me.GridColumn111.Visible = True
        Me.GridColumn111.VisibleIndex = 5
        Me.GridColumn111.Width = 110
        '
        'GridColumn112
        '
        Me.GridColumn112.Caption = "Garanti"
        Me.GridColumn112.ColumnEdit = Me.secGaranti
        Me.GridColumn112.FieldName = "SERGARANTIFLAG2"
        Me.GridColumn112.Name = "GridColumn112"
        Me.GridColumn112.Visible = True
        Me.GridColumn112.VisibleIndex = 6
        Me.GridColumn112.Width = 110
        '
        'GridColumn115
        '
        Me.GridColumn115.Caption = "Özel Kod 1"
        Me.GridColumn115.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn115.FieldName = "SEROZKOD1"
        Me.GridColumn115.Name = "GridColumn115"
        Me.GridColumn115.Visible = True
        Me.GridColumn115.VisibleIndex = 7
        Me.GridColumn115.Width = 110
        '
        'GridColumn116
        '
        Me.GridColumn116.Caption = "Özel Kod 2"
        Me.GridColumn116.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.GridColumn116.FieldName = "SEROZKOD2"
        Me.GridColumn116.Name = "GridColumn116"
        Me.GridColumn116.Visible = True
        Me.GridColumn116.VisibleIndex = 8
        Me.GridColumn116.Width = 110
        '
        'GridColumn117
        '
        Me.GridColumn117.Caption = "Özel Kod 3"
        Me.GridColumn117.ColumnEdit = Me.RepositoryItemTextEdit3
        Me.GridColumn117.FieldName = "SEROZKOD3"
        Me.GridColumn117.Name = "GridColumn117"
        Me.GridColumn117.Visible = True
        Me.GridColumn117.VisibleIndex = 9
        Me.GridColumn117.Width = 110
        '
        'GridColumn118
        '
        Me.GridColumn118.Caption = "Özel Kod 4"
        Me.GridColumn118.ColumnEdit = Me.RepositoryItemTextEdit4
        Me.GridColumn118.FieldName = "SEROZKOD4"
        Me.GridColumn118.Name = "GridColumn118"
        Me.GridColumn118.Visible = True
        Me.GridColumn118.VisibleIndex = 10
        Me.GridColumn118.Width = 110
        '
        'GridColumn119
        '
        Me.GridColumn119.Caption = "Özel Kod 5"
        Me.GridColumn119.ColumnEdit = Me.RepositoryItemTextEdit5
        Me.GridColumn119.FieldName = "SEROZKOD5"
        Me.GridColumn119.Name = "GridColumn119"
        Me.GridColumn119.Visible = True
        Me.GridColumn119.VisibleIndex = 11
        Me.GridColumn119.Width = 110
        '
        'GridControl7
        '
        Me.GridControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl7.Location = New System.Drawing.Point(0, 0)
        Me.GridControl7.MainView = Me.GridViewTeknikNot
        Me.GridControl7.Name = "GridControl7"
        Me.GridControl7.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secbolum, Me.secnot, Me.secTeknikKullanici, Me.RepositoryItemMemoEdit2})
        Me.GridControl7.Size = New System.Drawing.Size(1266, 400)
        Me.GridControl7.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTeknikNot})
        '
        'GridViewTeknikNot
        '
        Me.GridViewTeknikNot.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn113, Me.GridColumn114, Me.colCAREKLEYEN, Me.colCAREKLEMETAR, Me.colCARGUNCELLEYEN, Me.colCARGUNCELLEMETAR, Me.GridColumn120, Me.GridColumn121})
        Me.GridViewTeknikNot.GridControl = Me.GridControl7
        Me.GridViewTeknikNot.Name = "GridViewTeknikNot"
        Me.GridViewTeknikNot.OptionsView.ColumnAutoWidth = False
        Me.GridViewTeknikNot.OptionsView.ShowGroupPanel = False
        '
        'GridColumn113
        '
        Me.GridColumn113.Caption = "Bölüm"
        Me.GridColumn113.ColumnEdit = Me.secbolum
        Me.GridColumn113.FieldName = "CARDETBOLUM"
        Me.GridColumn113.Name = "GridColumn113"
        Me.GridColumn113.Visible = True
        Me.GridColumn113.VisibleIndex = 0
        Me.GridColumn113.Width = 110
        '
        'GridColumn114
        '
        Me.GridColumn114.Caption = "Not"
        Me.GridColumn114.ColumnEdit = Me.secnot
        Me.GridColumn114.FieldName = "CARDETNOT"
        Me.GridColumn114.Name = "GridColumn114"
        Me.GridColumn114.Visible = True
        Me.GridColumn114.VisibleIndex = 1
        Me.GridColumn114.Width = 110
        '
        'colCAREKLEYEN
        '
        Me.colCAREKLEYEN.Caption = "Ekleyen"
        Me.colCAREKLEYEN.ColumnEdit = Me.secTeknikKullanici
        Me.colCAREKLEYEN.FieldName = "CAREKLEYEN"
        Me.colCAREKLEYEN.Name = "colCAREKLEYEN"
        Me.colCAREKLEYEN.OptionsColumn.AllowEdit = False
        Me.colCAREKLEYEN.Visible = True
        Me.colCAREKLEYEN.VisibleIndex = 2
        Me.colCAREKLEYEN.Width = 110
        '
        'colCAREKLEMETAR
        '
        Me.colCAREKLEMETAR.Caption = "Ekleme Tarihi"
        Me.colCAREKLEMETAR.FieldName = "CAREKLEMETAR"
        Me.colCAREKLEMETAR.Name = "colCAREKLEMETAR"
        Me.colCAREKLEMETAR.OptionsColumn.AllowEdit = False
        Me.colCAREKLEMETAR.Visible = True
        Me.colCAREKLEMETAR.VisibleIndex = 3
        Me.colCAREKLEMETAR.Width = 110
        '
        'colCARGUNCELLEYEN
        '
        Me.colCARGUNCELLEYEN.Caption = "Güncelleyen"
        Me.colCARGUNCELLEYEN.ColumnEdit = Me.secTeknikKullanici
        Me.colCARGUNCELLEYEN.FieldName = "CARGUNCELLEYEN"
        Me.colCARGUNCELLEYEN.Name = "colCARGUNCELLEYEN"
        Me.colCARGUNCELLEYEN.OptionsColumn.AllowEdit = False
        Me.colCARGUNCELLEYEN.Visible = True
        Me.colCARGUNCELLEYEN.VisibleIndex = 4
        Me.colCARGUNCELLEYEN.Width = 110
        '
        'colCARGUNCELLEMETAR
        '
        Me.colCARGUNCELLEMETAR.Caption = "Güncelleme Tarihi"
        Me.colCARGUNCELLEMETAR.FieldName = "CARGUNCELLEMETAR"
        Me.colCARGUNCELLEMETAR.Name = "colCARGUNCELLEMETAR"
        Me.colCARGUNCELLEMETAR.OptionsColumn.AllowEdit = False
        Me.colCARGUNCELLEMETAR.Visible = True
        Me.colCARGUNCELLEMETAR.VisibleIndex = 5
        Me.colCARGUNCELLEMETAR.Width = 110
        '
        'GridColumn120
        '
        Me.GridColumn120.Caption = "Sıra No"
        Me.GridColumn120.FieldName = "CARDETSIRANO"
        Me.GridColumn120.Name = "GridColumn120"
        Me.GridColumn120.Width = 110
        '
        'GridColumn121
        '
        Me.GridColumn121.Caption = "Kod"
        Me.GridColumn121.FieldName = "CARDETKOD"
        Me.GridColumn121.Name = "GridColumn121"
        Me.GridColumn121.Width = 110
        '
        'gridTedarik
        '
        Me.gridTedarik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTedarik.Location = New System.Drawing.Point(0, 0)
        Me.gridTedarik.MainView = Me.gridViewTedarik
        Me.gridTedarik.Name = "gridTedarik"
        Me.gridTedarik.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secStkKod})
        Me.gridTedarik.Size = New System.Drawing.Size(1266, 400)
        Me.gridTedarik.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewTedarik, Me.GridView1})
        '
        'gridViewTedarik
        '
        Me.gridViewTedarik.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn32, Me.GridColumn79, Me.colSTKTEDGUN, Me.colSTKTEDSIPMINMIKTAR, Me.colSTKTEDSIPMAXMIKTAR})
        Me.gridViewTedarik.GridControl = Me.gridTedarik
        Me.gridViewTedarik.Name = "gridViewTedarik"
        Me.gridViewTedarik.OptionsView.ColumnAutoWidth = False
        Me.gridViewTedarik.OptionsView.ShowGroupPanel = False
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.gridTedarik
        Me.GridView1.Name = "GridView1"
        '
        'GridColumn32
        '
        Me.GridColumn32.Caption = "Stok Kodu"
        Me.GridColumn32.ColumnEdit = Me.secStkKod
        Me.GridColumn32.FieldName = "STKTEDSTKKOD"
        Me.GridColumn32.Name = "GridColumn32"
        Me.GridColumn32.Visible = True
        Me.GridColumn32.VisibleIndex = 0
        Me.GridColumn32.Width = 110
        '
        'GridColumn79
        '
        Me.GridColumn79.Caption = "Tedarikçi Stok Kodu"
        Me.GridColumn79.FieldName = "STKTEDBKOD"
        Me.GridColumn79.Name = "GridColumn79"
        Me.GridColumn79.Visible = True
        Me.GridColumn79.VisibleIndex = 1
        Me.GridColumn79.Width = 110
        '
        'colSTKTEDGUN
        '
        Me.colSTKTEDGUN.Caption = "Teslim Süresi (Gün)"
        Me.colSTKTEDGUN.FieldName = "STKTEDGUN"
        Me.colSTKTEDGUN.Name = "colSTKTEDGUN"
        Me.colSTKTEDGUN.Visible = True
        Me.colSTKTEDGUN.VisibleIndex = 2
        Me.colSTKTEDGUN.Width = 110
        '
        'colSTKTEDSIPMINMIKTAR
        '
        Me.colSTKTEDSIPMINMIKTAR.Caption = "En Az Sipariş"
        Me.colSTKTEDSIPMINMIKTAR.FieldName = "STKTEDSIPMINMIKTAR"
        Me.colSTKTEDSIPMINMIKTAR.Name = "colSTKTEDSIPMINMIKTAR"
        Me.colSTKTEDSIPMINMIKTAR.Visible = True
        Me.colSTKTEDSIPMINMIKTAR.VisibleIndex = 3
        Me.colSTKTEDSIPMINMIKTAR.Width = 110
        '
        'colSTKTEDSIPMAXMIKTAR
        '
        Me.colSTKTEDSIPMAXMIKTAR.Caption = "En Çok Sipariş"
        Me.colSTKTEDSIPMAXMIKTAR.FieldName = "STKTEDSIPMAXMIKTAR"
        Me.colSTKTEDSIPMAXMIKTAR.Name = "colSTKTEDSIPMAXMIKTAR"
        Me.colSTKTEDSIPMAXMIKTAR.Visible = True
        Me.colSTKTEDSIPMAXMIKTAR.VisibleIndex = 4
        Me.colSTKTEDSIPMAXMIKTAR.Width = 110
        '
        'seculke
        '
        Me.seculke.AutoHeight = False
        Me.seculke.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seculke.Name = "seculke"
        '
        'secil
        '
        Me.secil.AutoHeight = False
        Me.secil.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.secil.Name = "secil"
        '
        'secilce
        '
        Me.secilce.AutoHeight = False
        Me.secilce.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.secilce.Name = "secilce"
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'secStkKod
        '
        Me.secStkKod.AutoHeight = False
        Me.secStkKod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Kart", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.secStkKod.Name = "secStkKod"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Aç", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject41, SerializableAppearanceObject42, SerializableAppearanceObject43, SerializableAppearanceObject44, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Kaydet", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject45, SerializableAppearanceObject46, SerializableAppearanceObject47, SerializableAppearanceObject48, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'secKullanici
        '
        Me.secKullanici.AutoHeight = False
        Me.secKullanici.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secKullanici.Name = "secKullanici"
        Me.secKullanici.NullText = ""
        '
        'secTeknikKullanici
        '
        Me.secTeknikKullanici.AutoHeight = False
        Me.secTeknikKullanici.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secTeknikKullanici.Name = "secTeknikKullanici"
        Me.secTeknikKullanici.NullText = ""
        '
        'secmodul
        '
        Me.secmodul.AutoHeight = False
        Me.secmodul.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secmodul.Name = "secmodul"
        Me.secmodul.NullText = ""
        '
        'secGCFlagMuh
        '
        Me.secGCFlagMuh.AutoHeight = False
        Me.secGCFlagMuh.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secGCFlagMuh.Name = "secGCFlagMuh"
        Me.secGCFlagMuh.NullText = ""
        '
        'secDurum
        '
        Me.secDurum.AutoHeight = False
        Me.secDurum.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secDurum.Name = "secDurum"
        Me.secDurum.NullText = ""
        '
        'temsilci
        '
        Me.temsilci.AutoHeight = False
        Me.temsilci.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.temsilci.Name = "temsilci"
        Me.temsilci.NullText = ""
        '
        'kategori
        '
        Me.kategori.AutoHeight = False
        Me.kategori.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.kategori.Name = "kategori"
        Me.kategori.NullText = ""
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = ""
        '
        'comboUlke
        '
        Me.comboUlke.AutoHeight = False
        Me.comboUlke.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboUlke.Name = "comboUlke"
        '
        'comboIl
        '
        Me.comboIl.AutoHeight = False
        Me.comboIl.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboIl.Name = "comboIl"
        '
        'comboIlce
        '
        Me.comboIlce.AutoHeight = False
        Me.comboIlce.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboIlce.Name = "comboIlce"
        '
        'secbolum
        '
        Me.secbolum.AutoHeight = False
        Me.secbolum.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secbolum.Items.AddRange(New Object() {"Üretim", "Planlama", "Kalite", "Sevkiyat", "Finans", "Proje", "Satış"})
        Me.secbolum.Name = "secbolum"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'RepositoryItemCheckEdit3
        '
        Me.RepositoryItemCheckEdit3.AutoHeight = False
        Me.RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'RepositoryItemTextEdit5
        '
        Me.RepositoryItemTextEdit5.AutoHeight = False
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'secnot
        '
        Me.secnot.Name = "secnot"
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'RepositoryItemMemoEdit2
        '
        Me.RepositoryItemMemoEdit2.Name = "RepositoryItemMemoEdit2"
        '
        'RepositoryItemToggleSwitch1
        '
        Me.RepositoryItemToggleSwitch1.Name = "RepositoryItemToggleSwitch1"
        '
        'secGaranti
        '
        Me.secGaranti.Name = "secGaranti"
        '
        'BarManager2
        '
        Me.BarManager2.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar5, Me.Bar1, Me.Bar2, Me.Bar6, Me.Bar10, Me.Bar4, Me.Bar7})
        Me.BarManager2.DockControls.Add(Me.BarDockControl1)
        Me.BarManager2.DockControls.Add(Me.BarDockControl2)
        Me.BarManager2.DockControls.Add(Me.BarDockControl3)
        Me.BarManager2.DockControls.Add(Me.BarDockControl4)
        Me.BarManager2.DockControls.Add(Me.StandaloneBarDockControl4)
        Me.BarManager2.DockControls.Add(Me.StandaloneBarDockControl2)
        Me.BarManager2.Form = Me
        Me.BarManager2.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKaydet, Me.btnKaydetYeni, Me.btnYeni, Me.btnSil, Me.btnList, Me.btnIlk, Me.btnOnceki, Me.btnSonraki, Me.btnSon, Me.btnYazdir, Me.btnKayitBilgisi, Me.BarSubItem1, Me.txtFirma, Me.btnCariEkstre, Me.btnNitelikliHaleGetir, Me.BarSubItem4, Me.btnFotoEkle, Me.btnFotoKaldir, Me.btnKapat, Me.btnAdresDisaVer, Me.btnYeniTeknikNot, Me.btnTeknikNotDuzenle, Me.btnTeknikNotYenile, Me.btnTeknikNotDisaVer, Me.BarSubItem3, Me.BarButtonItem24, Me.BarButtonItem25, Me.BarButtonItem26, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarButtonItem8, Me.BarButtonItem9, Me.BarButtonItem11, Me.BarButtonItem12, Me.BarButtonItem13, Me.BarButtonItem14, Me.BarButtonItem15, Me.BarButtonItem16, Me.BarButtonItem17, Me.BarButtonItem18, Me.BarButtonItem19, Me.BarButtonItem20, Me.BarButtonItem21, Me.BarButtonItem22, Me.BarButtonItem23, Me.BarButtonItem27, Me.BarButtonItem28, Me.BarButtonItem29, Me.BarButtonItem30, Me.BarButtonItem31})
        Me.BarManager2.MaxItemId = 55
        Me.BarManager2.SetPopupContextMenu(Me.txtlogo, Me.PopupMenu1)
        '
        'btnKaydet
        '
        Me.btnKaydet.Caption = "Kaydet"
        Me.btnKaydet.Id = 0
        Me.btnKaydet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
        Me.btnKaydet.Name = "btnKaydet"
        '
        'btnKaydetYeni
        '
        Me.btnKaydetYeni.Caption = "Kaydet && Yeni"
        Me.btnKaydetYeni.Id = 1
        Me.btnKaydetYeni.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys))
        Me.btnKaydetYeni.Name = "btnKaydetYeni"
        '
        'btnYeni
        '
        Me.btnYeni.Caption = "Yeni"
        Me.btnYeni.Id = 2
        Me.btnYeni.Name = "btnYeni"
        '
        'btnSil
        '
        Me.btnSil.Caption = "Sil"
        Me.btnSil.Id = 3
        Me.btnSil.Name = "btnSil"
        '
        'btnList
        '
        Me.btnList.Caption = "Liste"
        Me.btnList.Id = 4
        Me.btnList.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F7)
        Me.btnList.Name = "btnList"
        '
        'btnIlk
        '
        Me.btnIlk.Caption = "İlk"
        Me.btnIlk.Id = 5
        Me.btnIlk.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys))
        Me.btnIlk.Name = "btnIlk"
        '
        'btnOnceki
        '
        Me.btnOnceki.Caption = "Önceki"
        Me.btnOnceki.Id = 6
        Me.btnOnceki.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F11)
        Me.btnOnceki.Name = "btnOnceki"
        '
        'btnSonraki
        '
        Me.btnSonraki.Caption = "Sonraki"
        Me.btnSonraki.Id = 7
        Me.btnSonraki.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F12)
        Me.btnSonraki.Name = "btnSonraki"
        '
        'btnSon
        '
        Me.btnSon.Caption = "Son"
        Me.btnSon.Id = 8
        Me.btnSon.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys))
        Me.btnSon.Name = "btnSon"
        '
        'btnYazdir
        '
        Me.btnYazdir.Caption = "Yazdır"
        Me.btnYazdir.Id = 9
        Me.btnYazdir.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F4)
        Me.btnYazdir.Name = "btnYazdir"
        '
        'btnKayitBilgisi
        '
        Me.btnKayitBilgisi.Caption = "Kayıt Bilgisi"
        Me.btnKayitBilgisi.Id = 10
        Me.btnKayitBilgisi.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F8)
        Me.btnKayitBilgisi.Name = "btnKayitBilgisi"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "İşlemler"
        Me.BarSubItem1.Id = 11
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.txtFirma), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCariEkstre), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNitelikliHaleGetir)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'txtFirma
        '
        Me.txtFirma.Caption = "Cari"
        Me.txtFirma.Id = 12
        Me.txtFirma.Name = "txtFirma"
        '
        'btnCariEkstre
        '
        Me.btnCariEkstre.Caption = "Hesap Ekstresi"
        Me.btnCariEkstre.Id = 13
        Me.btnCariEkstre.Name = "btnCariEkstre"
        '
        'btnNitelikliHaleGetir
        '
        Me.btnNitelikliHaleGetir.Caption = "Nitelikli Hale Getir"
        Me.btnNitelikliHaleGetir.Id = 14
        Me.btnNitelikliHaleGetir.Name = "btnNitelikliHaleGetir"
        '
        'BarSubItem4
        '
        Me.BarSubItem4.Caption = "Logo"
        Me.BarSubItem4.Id = 15
        Me.BarSubItem4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnFotoEkle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFotoKaldir)})
        Me.BarSubItem4.Name = "BarSubItem4"
        '
        'btnFotoEkle
        '
        Me.btnFotoEkle.Caption = "Logo Ekle"
        Me.btnFotoEkle.Id = 16
        Me.btnFotoEkle.Name = "btnFotoEkle"
        '
        'btnFotoKaldir
        '
        Me.btnFotoKaldir.Caption = "Logo Kaldır"
        Me.btnFotoKaldir.Id = 17
        Me.btnFotoKaldir.Name = "btnFotoKaldir"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.Id = 18
        Me.btnKapat.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
        Me.btnKapat.Name = "btnKapat"
        '
        'btnAdresDisaVer
        '
        Me.btnAdresDisaVer.Caption = "Dışa Ver"
        Me.btnAdresDisaVer.Id = 19
        Me.btnAdresDisaVer.Name = "btnAdresDisaVer"
        '
        'btnYeniTeknikNot
        '
        Me.btnYeniTeknikNot.Caption = "Yeni Not"
        Me.btnYeniTeknikNot.Id = 20
        Me.btnYeniTeknikNot.Name = "btnYeniTeknikNot"
        '
        'btnTeknikNotDuzenle
        '
        Me.btnTeknikNotDuzenle.Caption = "Düzenle"
        Me.btnTeknikNotDuzenle.Id = 21
        Me.btnTeknikNotDuzenle.Name = "btnTeknikNotDuzenle"
        '
        'btnTeknikNotYenile
        '
        Me.btnTeknikNotYenile.Caption = "Yenile"
        Me.btnTeknikNotYenile.Id = 22
        Me.btnTeknikNotYenile.Name = "btnTeknikNotYenile"
        '
        'btnTeknikNotDisaVer
        '
        Me.btnTeknikNotDisaVer.Caption = "Dışa Ver"
        Me.btnTeknikNotDisaVer.Id = 23
        Me.btnTeknikNotDisaVer.Name = "btnTeknikNotDisaVer"
        '
        'BarSubItem3
        '
        Me.BarSubItem3.Caption = "Dışa Aktar"
        Me.BarSubItem3.Id = 24
        Me.BarSubItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem24), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem25), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem26)})
        Me.BarSubItem3.Name = "BarSubItem3"
        '
        'BarButtonItem24
        '
        Me.BarButtonItem24.Caption = "Excel"
        Me.BarButtonItem24.Id = 25
        Me.BarButtonItem24.Name = "BarButtonItem24"
        '
        'BarButtonItem25
        '
        Me.BarButtonItem25.Caption = "Word"
        Me.BarButtonItem25.Id = 26
        Me.BarButtonItem25.Name = "BarButtonItem25"
        '
        'BarButtonItem26
        '
        Me.BarButtonItem26.Caption = "Pdf"
        Me.BarButtonItem26.Id = 27
        Me.BarButtonItem26.Name = "BarButtonItem26"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 28
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "BarButtonItem2"
        Me.BarButtonItem2.Id = 29
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "BarButtonItem3"
        Me.BarButtonItem3.Id = 30
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "BarButtonItem4"
        Me.BarButtonItem4.Id = 31
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "BarButtonItem5"
        Me.BarButtonItem5.Id = 32
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "BarButtonItem6"
        Me.BarButtonItem6.Id = 33
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "BarButtonItem7"
        Me.BarButtonItem7.Id = 34
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "BarButtonItem8"
        Me.BarButtonItem8.Id = 35
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "BarButtonItem9"
        Me.BarButtonItem9.Id = 36
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "BarButtonItem11"
        Me.BarButtonItem11.Id = 37
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.Caption = "BarButtonItem12"
        Me.BarButtonItem12.Id = 38
        Me.BarButtonItem12.Name = "BarButtonItem12"
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.Caption = "BarButtonItem13"
        Me.BarButtonItem13.Id = 39
        Me.BarButtonItem13.Name = "BarButtonItem13"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "BarButtonItem14"
        Me.BarButtonItem14.Id = 40
        Me.BarButtonItem14.Name = "BarButtonItem14"
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "BarButtonItem15"
        Me.BarButtonItem15.Id = 41
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'BarButtonItem16
        '
        Me.BarButtonItem16.Caption = "BarButtonItem16"
        Me.BarButtonItem16.Id = 42
        Me.BarButtonItem16.Name = "BarButtonItem16"
        '
        'BarButtonItem17
        '
        Me.BarButtonItem17.Caption = "BarButtonItem17"
        Me.BarButtonItem17.Id = 43
        Me.BarButtonItem17.Name = "BarButtonItem17"
        '
        'BarButtonItem18
        '
        Me.BarButtonItem18.Caption = "BarButtonItem18"
        Me.BarButtonItem18.Id = 44
        Me.BarButtonItem18.Name = "BarButtonItem18"
        '
        'BarButtonItem19
        '
        Me.BarButtonItem19.Caption = "BarButtonItem19"
        Me.BarButtonItem19.Id = 45
        Me.BarButtonItem19.Name = "BarButtonItem19"
        '
        'BarButtonItem20
        '
        Me.BarButtonItem20.Caption = "BarButtonItem20"
        Me.BarButtonItem20.Id = 46
        Me.BarButtonItem20.Name = "BarButtonItem20"
        '
        'BarButtonItem21
        '
        Me.BarButtonItem21.Caption = "BarButtonItem21"
        Me.BarButtonItem21.Id = 47
        Me.BarButtonItem21.Name = "BarButtonItem21"
        '
        'BarButtonItem22
        '
        Me.BarButtonItem22.Caption = "BarButtonItem22"
        Me.BarButtonItem22.Id = 48
        Me.BarButtonItem22.Name = "BarButtonItem22"
        '
        'BarButtonItem23
        '
        Me.BarButtonItem23.Caption = "BarButtonItem23"
        Me.BarButtonItem23.Id = 49
        Me.BarButtonItem23.Name = "BarButtonItem23"
        '
        'BarButtonItem27
        '
        Me.BarButtonItem27.Caption = "BarButtonItem27"
        Me.BarButtonItem27.Id = 50
        Me.BarButtonItem27.Name = "BarButtonItem27"
        '
        'BarButtonItem28
        '
        Me.BarButtonItem28.Caption = "BarButtonItem28"
        Me.BarButtonItem28.Id = 51
        Me.BarButtonItem28.Name = "BarButtonItem28"
        '
        'BarButtonItem29
        '
        Me.BarButtonItem29.Caption = "BarButtonItem29"
        Me.BarButtonItem29.Id = 52
        Me.BarButtonItem29.Name = "BarButtonItem29"
        '
        'BarButtonItem30
        '
        Me.BarButtonItem30.Caption = "BarButtonItem30"
        Me.BarButtonItem30.Id = 53
        Me.BarButtonItem30.Name = "BarButtonItem30"
        '
        'BarButtonItem31
        '
        Me.BarButtonItem31.Caption = "BarButtonItem31"
        Me.BarButtonItem31.Id = 54
        Me.BarButtonItem31.Name = "BarButtonItem31"
        '
        'Bar5
        '
        Me.Bar5.BarName = "Kayıt"
        Me.Bar5.DockCol = 0
        Me.Bar5.DockRow = 0
        Me.Bar5.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnKaydet), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKaydetYeni), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeni), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSil), New DevExpress.XtraBars.LinkPersistInfo(Me.btnList)})
        Me.Bar5.OptionsBar.AllowQuickCustomization = False
        Me.Bar5.OptionsBar.DrawDragBorder = False
        Me.Bar5.Text = "Kayıt"
        '
        'Bar1
        '
        Me.Bar1.BarName = "Gezinti"
        Me.Bar1.DockCol = 1
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnIlk), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOnceki), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSonraki), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSon)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.Text = "Gezinti"
        '
        'Bar2
        '
        Me.Bar2.BarName = "İşlemler"
        Me.Bar2.DockCol = 2
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnYazdir), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKayitBilgisi), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem4)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.Text = "İşlemler"
        '
        'Bar6
        '
        Me.Bar6.BarName = "Kapat"
        Me.Bar6.DockCol = 3
        Me.Bar6.DockRow = 0
        Me.Bar6.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnKapat)})
        Me.Bar6.OptionsBar.AllowQuickCustomization = False
        Me.Bar6.OptionsBar.DrawDragBorder = False
        Me.Bar6.Text = "Kapat"
        '
        'Bar10
        '
        Me.Bar10.BarName = "Adresler"
        Me.Bar10.DockCol = 0
        Me.Bar10.DockRow = 0
        Me.Bar10.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar10.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnAdresDisaVer)})
        Me.Bar10.OptionsBar.AllowQuickCustomization = False
        Me.Bar10.OptionsBar.DrawDragBorder = False
        Me.Bar10.StandaloneBarDockControl = Me.StandaloneBarDockControl4
        Me.Bar10.Text = "Adresler"
        '
        'Bar4
        '
        Me.Bar4.BarName = "Teknik Notlar"
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 0
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniTeknikNot), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTeknikNotDuzenle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTeknikNotYenile)})
        Me.Bar4.OptionsBar.AllowQuickCustomization = False
        Me.Bar4.OptionsBar.DrawDragBorder = False
        Me.Bar4.StandaloneBarDockControl = Me.StandaloneBarDockControl2
        Me.Bar4.Text = "Teknik Notlar"
        '
        'Bar7
        '
        Me.Bar7.BarName = "Teknik Not Dışa Ver"
        Me.Bar7.DockCol = 1
        Me.Bar7.DockRow = 0
        Me.Bar7.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar7.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnTeknikNotDisaVer), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem3, True)})
        Me.Bar7.OptionsBar.AllowQuickCustomization = False
        Me.Bar7.OptionsBar.DrawDragBorder = False
        Me.Bar7.StandaloneBarDockControl = Me.StandaloneBarDockControl2
        Me.Bar7.Text = "Teknik Not Dışa Ver"
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Manager = Me.BarManager2
        Me.BarDockControl1.Name = "BarDockControl1"
        Me.BarDockControl1.Size = New System.Drawing.Size(1280, 0)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl2.Manager = Me.BarManager2
        Me.BarDockControl2.Name = "BarDockControl2"
        Me.BarDockControl2.Size = New System.Drawing.Size(1280, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl3.Manager = Me.BarManager2
        Me.BarDockControl3.Name = "BarDockControl3"
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 700)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl4.Manager = Me.BarManager2
        Me.BarDockControl4.Name = "BarDockControl4"
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 700)
        '
        'StandaloneBarDockControl4
        '
        Me.StandaloneBarDockControl4.CausesValidation = False
        Me.StandaloneBarDockControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl4.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl4.Manager = Me.BarManager2
        Me.StandaloneBarDockControl4.Name = "StandaloneBarDockControl4"
        Me.StandaloneBarDockControl4.Size = New System.Drawing.Size(1266, 26)
        Me.StandaloneBarDockControl4.Text = "StandaloneBarDockControl4"
        '
        'StandaloneBarDockControl2
        '
        Me.StandaloneBarDockControl2.CausesValidation = False
        Me.StandaloneBarDockControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl2.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl2.Manager = Me.BarManager2
        Me.StandaloneBarDockControl2.Name = "StandaloneBarDockControl2"
        Me.StandaloneBarDockControl2.Size = New System.Drawing.Size(1266, 26)
        Me.StandaloneBarDockControl2.Text = "StandaloneBarDockControl2"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar9, Me.Bar8})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl5)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnAktiviteYeni, Me.btnAktiviteDuzenle, Me.btnAktiviteYenile, Me.btnAktiviteDisaVer})
        Me.BarManager1.MaxItemId = 4
        '
        'btnAktiviteYeni
        '
        Me.btnAktiviteYeni.Caption = "Yeni Aktivite"
        Me.btnAktiviteYeni.Id = 0
        Me.btnAktiviteYeni.Name = "btnAktiviteYeni"
        '
        'btnAktiviteDuzenle
        '
        Me.btnAktiviteDuzenle.Caption = "Düzenle"
        Me.btnAktiviteDuzenle.Id = 1
        Me.btnAktiviteDuzenle.Name = "btnAktiviteDuzenle"
        '
        'btnAktiviteYenile
        '
        Me.btnAktiviteYenile.Caption = "Yenile"
        Me.btnAktiviteYenile.Id = 2
        Me.btnAktiviteYenile.Name = "btnAktiviteYenile"
        '
        'btnAktiviteDisaVer
        '
        Me.btnAktiviteDisaVer.Caption = "Dışa Ver"
        Me.btnAktiviteDisaVer.Id = 3
        Me.btnAktiviteDisaVer.Name = "btnAktiviteDisaVer"
        '
        'Bar9
        '
        Me.Bar9.BarName = "Aktiviteler"
        Me.Bar9.DockCol = 0
        Me.Bar9.DockRow = 0
        Me.Bar9.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar9.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnAktiviteYeni), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAktiviteDuzenle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAktiviteYenile)})
        Me.Bar9.OptionsBar.AllowQuickCustomization = False
        Me.Bar9.OptionsBar.DrawDragBorder = False
        Me.Bar9.StandaloneBarDockControl = Me.StandaloneBarDockControl5
        Me.Bar9.Text = "Aktiviteler"
        '
        'Bar8
        '
        Me.Bar8.BarName = "Aktivite Dışa Ver"
        Me.Bar8.DockCol = 1
        Me.Bar8.DockRow = 0
        Me.Bar8.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar8.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnAktiviteDisaVer)})
        Me.Bar8.OptionsBar.AllowQuickCustomization = False
        Me.Bar8.OptionsBar.DrawDragBorder = False
        Me.Bar8.StandaloneBarDockControl = Me.StandaloneBarDockControl5
        Me.Bar8.Text = "Aktivite Dışa Ver"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Name = "barDockControlTop"
        Me.barDockControlTop.Size = New System.Drawing.Size(1280, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Name = "barDockControlBottom"
        Me.barDockControlBottom.Size = New System.Drawing.Size(1280, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Name = "barDockControlLeft"
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 700)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Name = "barDockControlRight"
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 700)
        '
        'StandaloneBarDockControl5
        '
        Me.StandaloneBarDockControl5.CausesValidation = False
        Me.StandaloneBarDockControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl5.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl5.Manager = Me.BarManager1
        Me.StandaloneBarDockControl5.Name = "StandaloneBarDockControl5"
        Me.StandaloneBarDockControl5.Size = New System.Drawing.Size(1266, 26)
        Me.StandaloneBarDockControl5.Text = "StandaloneBarDockControl5"
        '
        'BarManager3
        '
        Me.BarManager3.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar12, Me.Bar11, Me.Bar3, Me.Bar13})
        Me.BarManager3.DockControls.Add(Me.BarDockControl5)
        Me.BarManager3.DockControls.Add(Me.BarDockControl6)
        Me.BarManager3.DockControls.Add(Me.BarDockControl7)
        Me.BarManager3.DockControls.Add(Me.BarDockControl8)
        Me.BarManager3.DockControls.Add(Me.StandaloneBarDockControl1)
        Me.BarManager3.DockControls.Add(Me.StandaloneBarDockControl3)
        Me.BarManager3.Form = Me
        Me.BarManager3.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarSubItem2, Me.BarHeaderItem1, Me.btnYeniCariFis, Me.btnYeniCariFatura, Me.btnHareketDuzenle, Me.btnEntegreHareketDuzenle, Me.btnHareketYenile, Me.btnHareketDisaVer, Me.BarButtonItem10, Me.BarSubItem6, Me.btnSatisSiparisiAcma, Me.btnSatisSiparisiKapama, Me.BarSubItem7, Me.btnAlisSiparisiAcma, Me.btnAlisSiparisiKapama, Me.btnSiparisDuzenle, Me.btnSiparisYenile, Me.btnSiparisDisaVer})
        Me.BarManager3.MaxItemId = 18
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Caption = "Yeni Hareket"
        Me.BarSubItem2.Id = 0
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarHeaderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniCariFis), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniCariFatura)})
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BarHeaderItem1
        '
        Me.BarHeaderItem1.Caption = "Hareket"
        Me.BarHeaderItem1.Id = 1
        Me.BarHeaderItem1.Name = "BarHeaderItem1"
        '
        'btnYeniCariFis
        '
        Me.btnYeniCariFis.Caption = "Cari Fiş"
        Me.btnYeniCariFis.Id = 2
        Me.btnYeniCariFis.Name = "btnYeniCariFis"
        '
        'btnYeniCariFatura
        '
        Me.btnYeniCariFatura.Caption = "Fatura"
        Me.btnYeniCariFatura.Id = 3
        Me.btnYeniCariFatura.Name = "btnYeniCariFatura"
        '
        'btnHareketDuzenle
        '
        Me.btnHareketDuzenle.Caption = "Düzenle"
        Me.btnHareketDuzenle.Id = 4
        Me.btnHareketDuzenle.Name = "btnHareketDuzenle"
        '
        'btnEntegreHareketDuzenle
        '
        Me.btnEntegreHareketDuzenle.Caption = "Kaynak Belgeyi Aç"
        Me.btnEntegreHareketDuzenle.Id = 5
        Me.btnEntegreHareketDuzenle.Name = "btnEntegreHareketDuzenle"
        '
        'btnHareketYenile
        '
        Me.btnHareketYenile.Caption = "Yenile"
        Me.btnHareketYenile.Id = 6
        Me.btnHareketYenile.Name = "btnHareketYenile"
        '
        'btnHareketDisaVer
        '
        Me.btnHareketDisaVer.Caption = "Dışa Ver"
        Me.btnHareketDisaVer.Id = 7
        Me.btnHareketDisaVer.Name = "btnHareketDisaVer"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "Excel"
        Me.BarButtonItem10.Id = 8
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'BarSubItem6
        '
        Me.BarSubItem6.Caption = "Satış Siparişi"
        Me.BarSubItem6.Id = 9
        Me.BarSubItem6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSatisSiparisiAcma), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSatisSiparisiKapama)})
        Me.BarSubItem6.Name = "BarSubItem6"
        '
        'btnSatisSiparisiAcma
        '
        Me.btnSatisSiparisiAcma.Caption = "Yeni Satış Siparişi"
        Me.btnSatisSiparisiAcma.Id = 10
        Me.btnSatisSiparisiAcma.Name = "btnSatisSiparisiAcma"
        '
        'btnSatisSiparisiKapama
        '
        Me.btnSatisSiparisiKapama.Caption = "Satış Siparişi Kapama"
        Me.btnSatisSiparisiKapama.Id = 11
        Me.btnSatisSiparisiKapama.Name = "btnSatisSiparisiKapama"
        '
        'BarSubItem7
        '
        Me.BarSubItem7.Caption = "Alış Siparişi"
        Me.BarSubItem7.Id = 12
        Me.BarSubItem7.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlisSiparisiAcma), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlisSiparisiKapama)})
        Me.BarSubItem7.Name = "BarSubItem7"
        '
        'btnAlisSiparisiAcma
        '
        Me.btnAlisSiparisiAcma.Caption = "Yeni Alış Siparişi"
        Me.btnAlisSiparisiAcma.Id = 13
        Me.btnAlisSiparisiAcma.Name = "btnAlisSiparisiAcma"
        '
        'btnAlisSiparisiKapama
        '
        Me.btnAlisSiparisiKapama.Caption = "Alış Siparişi Kapama"
        Me.btnAlisSiparisiKapama.Id = 14
        Me.btnAlisSiparisiKapama.Name = "btnAlisSiparisiKapama"
        '
        'btnSiparisDuzenle
        '
        Me.btnSiparisDuzenle.Caption = "Düzenle"
        Me.btnSiparisDuzenle.Id = 15
        Me.btnSiparisDuzenle.Name = "btnSiparisDuzenle"
        '
        'btnSiparisYenile
        '
        Me.btnSiparisYenile.Caption = "Yenile"
        Me.btnSiparisYenile.Id = 16
        Me.btnSiparisYenile.Name = "btnSiparisYenile"
        '
        'btnSiparisDisaVer
        '
        Me.btnSiparisDisaVer.Caption = "Dışa Ver"
        Me.btnSiparisDisaVer.Id = 17
        Me.btnSiparisDisaVer.Name = "btnSiparisDisaVer"
        '
        'Bar12
        '
        Me.Bar12.BarName = "Hesap Dökümü"
        Me.Bar12.DockCol = 0
        Me.Bar12.DockRow = 0
        Me.Bar12.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar12.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHareketDuzenle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnEntegreHareketDuzenle, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHareketYenile)})
        Me.Bar12.OptionsBar.AllowQuickCustomization = False
        Me.Bar12.OptionsBar.DrawDragBorder = False
        Me.Bar12.StandaloneBarDockControl = Me.StandaloneBarDockControl1
        Me.Bar12.Text = "Hesap Dökümü"
        '
        'Bar11
        '
        Me.Bar11.BarName = "Hesap Dökümü Dışa Ver"
        Me.Bar11.DockCol = 1
        Me.Bar11.DockRow = 0
        Me.Bar11.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar11.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnHareketDisaVer), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10, True)})
        Me.Bar11.OptionsBar.AllowQuickCustomization = False
        Me.Bar11.OptionsBar.DrawDragBorder = False
        Me.Bar11.StandaloneBarDockControl = Me.StandaloneBarDockControl1
        Me.Bar11.Text = "Hesap Dökümü Dışa Ver"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Siparişler"
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSiparisDuzenle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSiparisYenile)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.StandaloneBarDockControl = Me.StandaloneBarDockControl3
        Me.Bar3.Text = "Siparişler"
        '
        'Bar13
        '
        Me.Bar13.BarName = "Sipariş Dışa Ver"
        Me.Bar13.DockCol = 1
        Me.Bar13.DockRow = 0
        Me.Bar13.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar13.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSiparisDisaVer)})
        Me.Bar13.OptionsBar.AllowQuickCustomization = False
        Me.Bar13.OptionsBar.DrawDragBorder = False
        Me.Bar13.StandaloneBarDockControl = Me.StandaloneBarDockControl3
        Me.Bar13.Text = "Sipariş Dışa Ver"
        '
        'BarDockControl5
        '
        Me.BarDockControl5.CausesValidation = False
        Me.BarDockControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl5.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl5.Manager = Me.BarManager3
        Me.BarDockControl5.Name = "BarDockControl5"
        Me.BarDockControl5.Size = New System.Drawing.Size(1280, 0)
        '
        'BarDockControl6
        '
        Me.BarDockControl6.CausesValidation = False
        Me.BarDockControl6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl6.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl6.Manager = Me.BarManager3
        Me.BarDockControl6.Name = "BarDockControl6"
        Me.BarDockControl6.Size = New System.Drawing.Size(1280, 0)
        '
        'BarDockControl7
        '
        Me.BarDockControl7.CausesValidation = False
        Me.BarDockControl7.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl7.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl7.Manager = Me.BarManager3
        Me.BarDockControl7.Name = "BarDockControl7"
        Me.BarDockControl7.Size = New System.Drawing.Size(0, 700)
        '
        'BarDockControl8
        '
        Me.BarDockControl8.CausesValidation = False
        Me.BarDockControl8.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl8.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl8.Manager = Me.BarManager3
        Me.BarDockControl8.Name = "BarDockControl8"
        Me.BarDockControl8.Size = New System.Drawing.Size(0, 700)
        '
        'StandaloneBarDockControl1
        '
        Me.StandaloneBarDockControl1.CausesValidation = False
        Me.StandaloneBarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl1.Manager = Me.BarManager3
        Me.StandaloneBarDockControl1.Name = "StandaloneBarDockControl1"
        Me.StandaloneBarDockControl1.Size = New System.Drawing.Size(1266, 26)
        Me.StandaloneBarDockControl1.Text = "StandaloneBarDockControl1"
        '
        'StandaloneBarDockControl3
        '
        Me.StandaloneBarDockControl3.CausesValidation = False
        Me.StandaloneBarDockControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl3.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl3.Manager = Me.BarManager3
        Me.StandaloneBarDockControl3.Name = "StandaloneBarDockControl3"
        Me.StandaloneBarDockControl3.Size = New System.Drawing.Size(1266, 26)
        Me.StandaloneBarDockControl3.Text = "StandaloneBarDockControl3"
        '
        'BarManager4
        '
        Me.BarManager4.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar14, Me.Bar15, Me.Bar17, Me.Bar16})
        Me.BarManager4.DockControls.Add(Me.BarDockControl9)
        Me.BarManager4.DockControls.Add(Me.BarDockControl10)
        Me.BarManager4.DockControls.Add(Me.BarDockControl11)
        Me.BarManager4.DockControls.Add(Me.BarDockControl12)
        Me.BarManager4.DockControls.Add(Me.StandaloneBarDockControl7)
        Me.BarManager4.DockControls.Add(Me.StandaloneBarDockControl8)
        Me.BarManager4.Form = Me
        Me.BarManager4.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnYeniTeklif, Me.btnTeklifDuzenle, Me.btnTeklifYenile, Me.btnTeklifDisaVer, Me.btnYeniServis, Me.btnServisDuzenle, Me.btnServisYenile, Me.BarSubItem5, Me.btnServisTeklifi, Me.btnServisDisaVer})
        Me.BarManager4.MaxItemId = 10
        '
        'btnYeniTeklif
        '
        Me.btnYeniTeklif.Caption = "Yeni Teklif"
        Me.btnYeniTeklif.Id = 0
        Me.btnYeniTeklif.Name = "btnYeniTeklif"
        '
        'btnTeklifDuzenle
        '
        Me.btnTeklifDuzenle.Caption = "Düzenle"
        Me.btnTeklifDuzenle.Id = 1
        Me.btnTeklifDuzenle.Name = "btnTeklifDuzenle"
        '
        'btnTeklifYenile
        '
        Me.btnTeklifYenile.Caption = "Yenile"
        Me.btnTeklifYenile.Id = 2
        Me.btnTeklifYenile.Name = "btnTeklifYenile"
        '
        'btnTeklifDisaVer
        '
        Me.btnTeklifDisaVer.Caption = "Dışa Ver"
        Me.btnTeklifDisaVer.Id = 3
        Me.btnTeklifDisaVer.Name = "btnTeklifDisaVer"
        '
        'btnYeniServis
        '
        Me.btnYeniServis.Caption = "Yeni Servis"
        Me.btnYeniServis.Id = 4
        Me.btnYeniServis.Name = "btnYeniServis"
        '
        'btnServisDuzenle
        '
        Me.btnServisDuzenle.Caption = "Düzenle"
        Me.btnServisDuzenle.Id = 5
        Me.btnServisDuzenle.Name = "btnServisDuzenle"
        '
        'btnServisYenile
        '
        Me.btnServisYenile.Caption = "Yenile"
        Me.btnServisYenile.Id = 6
        Me.btnServisYenile.Name = "btnServisYenile"
        '
        'BarSubItem5
        '
        Me.BarSubItem5.Caption = "İşlemler"
        Me.BarSubItem5.Id = 7
        Me.BarSubItem5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnServisTeklifi)})
        Me.BarSubItem5.Name = "BarSubItem5"
        '
        'btnServisTeklifi
        '
        Me.btnServisTeklifi.Caption = "Servis Teklifi"
        Me.btnServisTeklifi.Id = 8
        Me.btnServisTeklifi.Name = "btnServisTeklifi"
        '
        'btnServisDisaVer
        '
        Me.btnServisDisaVer.Caption = "Dışa Ver"
        Me.btnServisDisaVer.Id = 9
        Me.btnServisDisaVer.Name = "btnServisDisaVer"
        '
        'Bar14
        '
        Me.Bar14.BarName = "Teklifler"
        Me.Bar14.DockCol = 0
        Me.Bar14.DockRow = 0
        Me.Bar14.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar14.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniTeklif), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTeklifDuzenle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTeklifYenile)})
        Me.Bar14.OptionsBar.AllowQuickCustomization = False
        Me.Bar14.OptionsBar.DrawDragBorder = False
        Me.Bar14.StandaloneBarDockControl = Me.StandaloneBarDockControl7
        Me.Bar14.Text = "Teklifler"
        '
        'Bar15
        '
        Me.Bar15.BarName = "Teklif Dışa Ver"
        Me.Bar15.DockCol = 1
        Me.Bar15.DockRow = 0
        Me.Bar15.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar15.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnTeklifDisaVer)})
        Me.Bar15.OptionsBar.AllowQuickCustomization = False
        Me.Bar15.OptionsBar.DrawDragBorder = False
        Me.Bar15.StandaloneBarDockControl = Me.StandaloneBarDockControl7
        Me.Bar15.Text = "Teklif Dışa Ver"
        '
        'Bar17
        '
        Me.Bar17.BarName = "Servis"
        Me.Bar17.DockCol = 0
        Me.Bar17.DockRow = 0
        Me.Bar17.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar17.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniServis), New DevExpress.XtraBars.LinkPersistInfo(Me.btnServisDuzenle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnServisYenile), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem5)})
        Me.Bar17.OptionsBar.AllowQuickCustomization = False
        Me.Bar17.OptionsBar.DrawDragBorder = False
        Me.Bar17.StandaloneBarDockControl = Me.StandaloneBarDockControl8
        Me.Bar17.Text = "Servis"
        '
        'Bar16
        '
        Me.Bar16.BarName = "Servis Dışa Ver"
        Me.Bar16.DockCol = 1
        Me.Bar16.DockRow = 0
        Me.Bar16.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar16.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnServisDisaVer)})
        Me.Bar16.OptionsBar.AllowQuickCustomization = False
        Me.Bar16.OptionsBar.DrawDragBorder = False
        Me.Bar16.StandaloneBarDockControl = Me.StandaloneBarDockControl8
        Me.Bar16.Text = "Servis Dışa Ver"
        '
        'BarDockControl9
        '
        Me.BarDockControl9.CausesValidation = False
        Me.BarDockControl9.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl9.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl9.Manager = Me.BarManager4
        Me.BarDockControl9.Name = "BarDockControl9"
        Me.BarDockControl9.Size = New System.Drawing.Size(1280, 0)
        '
        'BarDockControl10
        '
        Me.BarDockControl10.CausesValidation = False
        Me.BarDockControl10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl10.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl10.Manager = Me.BarManager4
        Me.BarDockControl10.Name = "BarDockControl10"
        Me.BarDockControl10.Size = New System.Drawing.Size(1280, 0)
        '
        'BarDockControl11
        '
        Me.BarDockControl11.CausesValidation = False
        Me.BarDockControl11.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl11.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl11.Manager = Me.BarManager4
        Me.BarDockControl11.Name = "BarDockControl11"
        Me.BarDockControl11.Size = New System.Drawing.Size(0, 700)
        '
        'BarDockControl12
        '
        Me.BarDockControl12.CausesValidation = False
        Me.BarDockControl12.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl12.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl12.Manager = Me.BarManager4
        Me.BarDockControl12.Name = "BarDockControl12"
        Me.BarDockControl12.Size = New System.Drawing.Size(0, 700)
        '
        'StandaloneBarDockControl7
        '
        Me.StandaloneBarDockControl7.CausesValidation = False
        Me.StandaloneBarDockControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl7.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl7.Manager = Me.BarManager4
        Me.StandaloneBarDockControl7.Name = "StandaloneBarDockControl7"
        Me.StandaloneBarDockControl7.Size = New System.Drawing.Size(1266, 26)
        Me.StandaloneBarDockControl7.Text = "StandaloneBarDockControl7"
        '
        'StandaloneBarDockControl8
        '
        Me.StandaloneBarDockControl8.CausesValidation = False
        Me.StandaloneBarDockControl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl8.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl8.Manager = Me.BarManager4
        Me.StandaloneBarDockControl8.Name = "StandaloneBarDockControl8"
        Me.StandaloneBarDockControl8.Size = New System.Drawing.Size(1266, 26)
        Me.StandaloneBarDockControl8.Text = "StandaloneBarDockControl8"
        '
        'BarManager5
        '
        Me.BarManager5.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar19, Me.Bar18})
        Me.BarManager5.DockControls.Add(Me.BarDockControl13)
        Me.BarManager5.DockControls.Add(Me.BarDockControl14)
        Me.BarManager5.DockControls.Add(Me.BarDockControl15)
        Me.BarManager5.DockControls.Add(Me.BarDockControl16)
        Me.BarManager5.DockControls.Add(Me.StandaloneBarDockControl9)
        Me.BarManager5.Form = Me
        Me.BarManager5.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnYeniIrsaliye, Me.btnIrsaliyeDuzenle, Me.btnIrsaliyeYenie, Me.btnIrsaliyeDisaVer})
        Me.BarManager5.MaxItemId = 4
        '
        'btnYeniIrsaliye
        '
        Me.btnYeniIrsaliye.Caption = "Yeni İrsaliye"
        Me.btnYeniIrsaliye.Id = 0
        Me.btnYeniIrsaliye.Name = "btnYeniIrsaliye"
        '
        'btnIrsaliyeDuzenle
        '
        Me.btnIrsaliyeDuzenle.Caption = "Düzenle"
        Me.btnIrsaliyeDuzenle.Id = 1
        Me.btnIrsaliyeDuzenle.Name = "btnIrsaliyeDuzenle"
        '
        'btnIrsaliyeYenie
        '
        Me.btnIrsaliyeYenie.Caption = "Yenile"
        Me.btnIrsaliyeYenie.Id = 2
        Me.btnIrsaliyeYenie.Name = "btnIrsaliyeYenie"
        '
        'btnIrsaliyeDisaVer
        '
        Me.btnIrsaliyeDisaVer.Caption = "Dışa Ver"
        Me.btnIrsaliyeDisaVer.Id = 3
        Me.btnIrsaliyeDisaVer.Name = "btnIrsaliyeDisaVer"
        '
        'Bar19
        '
        Me.Bar19.BarName = "Sevkiyat"
        Me.Bar19.DockCol = 0
        Me.Bar19.DockRow = 0
        Me.Bar19.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar19.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniIrsaliye), New DevExpress.XtraBars.LinkPersistInfo(Me.btnIrsaliyeDuzenle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnIrsaliyeYenie)})
        Me.Bar19.OptionsBar.AllowQuickCustomization = False
        Me.Bar19.OptionsBar.DrawDragBorder = False
        Me.Bar19.StandaloneBarDockControl = Me.StandaloneBarDockControl9
        Me.Bar19.Text = "Sevkiyat"
        '
        'Bar18
        '
        Me.Bar18.BarName = "Sevkiyat Dışa Ver"
        Me.Bar18.DockCol = 1
        Me.Bar18.DockRow = 0
        Me.Bar18.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar18.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnIrsaliyeDisaVer)})
        Me.Bar18.OptionsBar.AllowQuickCustomization = False
        Me.Bar18.OptionsBar.DrawDragBorder = False
        Me.Bar18.StandaloneBarDockControl = Me.StandaloneBarDockControl9
        Me.Bar18.Text = "Sevkiyat Dışa Ver"
        '
        'BarDockControl13
        '
        Me.BarDockControl13.CausesValidation = False
        Me.BarDockControl13.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl13.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl13.Manager = Me.BarManager5
        Me.BarDockControl13.Name = "BarDockControl13"
        Me.BarDockControl13.Size = New System.Drawing.Size(1280, 0)
        '
        'BarDockControl14
        '
        Me.BarDockControl14.CausesValidation = False
        Me.BarDockControl14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl14.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl14.Manager = Me.BarManager5
        Me.BarDockControl14.Name = "BarDockControl14"
        Me.BarDockControl14.Size = New System.Drawing.Size(1280, 0)
        '
        'BarDockControl15
        '
        Me.BarDockControl15.CausesValidation = False
        Me.BarDockControl15.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl15.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl15.Manager = Me.BarManager5
        Me.BarDockControl15.Name = "BarDockControl15"
        Me.BarDockControl15.Size = New System.Drawing.Size(0, 700)
        '
        'BarDockControl16
        '
        Me.BarDockControl16.CausesValidation = False
        Me.BarDockControl16.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl16.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl16.Manager = Me.BarManager5
        Me.BarDockControl16.Name = "BarDockControl16"
        Me.BarDockControl16.Size = New System.Drawing.Size(0, 700)
        '
        'StandaloneBarDockControl9
        '
        Me.StandaloneBarDockControl9.CausesValidation = False
        Me.StandaloneBarDockControl9.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl9.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl9.Manager = Me.BarManager5
        Me.StandaloneBarDockControl9.Name = "StandaloneBarDockControl9"
        Me.StandaloneBarDockControl9.Size = New System.Drawing.Size(1266, 26)
        Me.StandaloneBarDockControl9.Text = "StandaloneBarDockControl9"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnFotoEkle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFotoKaldir)})
        Me.PopupMenu1.Manager = Me.BarManager2
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'FrmCariKart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1080, 700)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.sol)
        Me.Controls.Add(Me.sag)
        Me.Controls.Add(Me.alt)
        Me.Controls.Add(Me.ust)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.BarDockControl5)
        Me.Controls.Add(Me.BarDockControl6)
        Me.Controls.Add(Me.BarDockControl7)
        Me.Controls.Add(Me.BarDockControl8)
        Me.Controls.Add(Me.BarDockControl9)
        Me.Controls.Add(Me.BarDockControl10)
        Me.Controls.Add(Me.BarDockControl11)
        Me.Controls.Add(Me.BarDockControl12)
        Me.Controls.Add(Me.BarDockControl13)
        Me.Controls.Add(Me.BarDockControl14)
        Me.Controls.Add(Me.BarDockControl15)
        Me.Controls.Add(Me.BarDockControl16)
        Me.Name = "FrmCariKart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cari Kartı"
        CType(Me.sol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.alt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatkod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtdurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatunvan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatunvan2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatunvan3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatyetkili.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatyetkili2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatyetkili3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatvergidaire.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatvergino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsattcno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcaryazisma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfatura.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarirs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatozkod1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatozkod2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatozkod3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatozkod4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatozkod5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatasgrupkodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarsektorgrupkodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarbolgegrupkodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcargrup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsataciklama1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsataciklama2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsataciklama3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsataciklama4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsataciklama5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtodemesekli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtodemegun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtteslimat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkodemesekli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtodemenotu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chksatkaraliste.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatkredilimit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatrisklimit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtteminat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatsevno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatuyari.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtpotcalflag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsatkarauyari.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirmaTipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUygulamaTipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSenaryoTipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatEPosta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEFatGecTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEFatGecTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsEPosta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEIrsGecTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEIrsGecTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEFatDonemTip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGonderimSekli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIlkNumuneKontrolu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmuhkodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtekchar1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzelKartNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSatFiyListesi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSatSatisFiyNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSatAlisFiyNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSatDovKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSatDovTur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSatIskYuz.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtyol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtdoktip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtdokacik.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtdokid.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtborc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtalacak.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtbakiye.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewAdresler, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDokumanListesi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewAktivite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewHesapDokumu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSiparis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSevkiyat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTeklif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewServis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTeknikNot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTedarik, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewTedarik, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seculke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secilce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secStkKod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secKullanici, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secTeknikKullanici, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secmodul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secGCFlagMuh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secDurum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.temsilci, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kategori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboUlke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboIl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboIlce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secbolum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sol.ResumeLayout(False)
        Me.sag.ResumeLayout(False)
        Me.alt.ResumeLayout(False)
        Me.ust.ResumeLayout(False)
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabIletisim.ResumeLayout(False)
        Me.tabGenelBilgiler.ResumeLayout(False)
        Me.tabKontrolBilgileri.ResumeLayout(False)
        Me.tabBaglantiBilgileri.ResumeLayout(False)
        Me.tabAktivite.ResumeLayout(False)
        Me.tabDetay.ResumeLayout(False)
        Me.tabDokuman.ResumeLayout(False)
        Me.tabTeknikNotlar.ResumeLayout(False)
        Me.tabTedarikBilgileri.ResumeLayout(False)
        Me.tabHesapDokumu.ResumeLayout(False)
        Me.tabSiparis.ResumeLayout(False)
        Me.tabSevkiyat.ResumeLayout(False)
        Me.tabTeklif.ResumeLayout(False)
        Me.tabServis.ResumeLayout(False)
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl6.ResumeLayout(False)
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl3.ResumeLayout(False)
        Me.GroupControl12.ResumeLayout(False)
        Me.GroupControl13.ResumeLayout(False)
        Me.GroupControl14.ResumeLayout(False)
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl9.ResumeLayout(False)
        Me.GroupControl3.ResumeLayout(False)
        Me.PanelControl2.ResumeLayout(False)
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl15.ResumeLayout(False)
        Me.XtraTabControl2.ResumeLayout(False)
        Me.GroupControl8.ResumeLayout(False)
        Me.GroupControl11.ResumeLayout(False)
        Me.GroupControl16.ResumeLayout(False)
        Me.GroupControl17.ResumeLayout(False)
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
