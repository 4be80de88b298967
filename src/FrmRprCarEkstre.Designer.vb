Partial Class FrmRprCarEkstre
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRprCarEkstre))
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
        Dim EditorButtonImageOptions13 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject49 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject50 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject51 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject52 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions14 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject53 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject54 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject55 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject56 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions15 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject57 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject58 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject59 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject60 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions16 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject61 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject62 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject63 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject64 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCarUnvan = New DevExpress.XtraEditors.TextEdit()
        Me.txtCarKod = New DevExpress.XtraEditors.ButtonEdit()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabKriterler = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.chkModuller = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.CheckedListBoxIslemCinsi = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.CheckedListBoxFisTipleri = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.txtIlkTar = New DevExpress.XtraEditors.DateEdit()
        Me.txtSonTar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.txtEkleyen = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGuncelleyen = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.chkBakiyesizler = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAlacakBakiyesi = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCalismayanKartlar = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCalisanKartlar = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBorcBakiyesi = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.lblOzkod21 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOzkod23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOzkod22 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCarUnvan2 = New DevExpress.XtraEditors.TextEdit()
        Me.lblOzkod24 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOzelKod25 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblOzkod25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOzelKod24 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtCarKod2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtOzelKod22 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtOzelKod21 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtOzelKod23 = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblOzkod1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOzkod3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOzkod2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOzelKod15 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblOzkod4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOzelKod14 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblOzkod5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOzelKod12 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtOzelKod11 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtOzelKod13 = New DevExpress.XtraEditors.ButtonEdit()
        Me.tabRapor = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabDetay = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDetay = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secKaynakModul = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secFisTipi = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secIslemTipi = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARFISOZKOD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARFISOZKOD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARFISOZKOD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARFISACIKLAMA1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARFISACIKLAMA2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARFISACIKLAMA3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARREFNO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secKullanici = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn34 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn35 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn36 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.Pivot = New DevExpress.XtraPivotGrid.PivotGridControl()
        Me.PivotGridField1 = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.PopupMenu3 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnModulTumIsaretle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnModulTumKaldir = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnIslemTipiTumIsaretle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnIslemTipiTumKaldir = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnFisTipiTumIsaretle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFisTipiTumKaldir = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.btnListe = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTemizle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnIslemCinsiTumIsaretle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnIslemCinsiTumKaldir = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.txtCarUnvan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabKriterler.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.chkModuller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.CheckedListBoxIslemCinsi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.CheckedListBoxFisTipleri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtIlkTar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIlkTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSonTar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSonTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.txtEkleyen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGuncelleyen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.chkBakiyesizler.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAlacakBakiyesi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCalismayanKartlar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCalisanKartlar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBorcBakiyesi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtCarUnvan2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzelKod25.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzelKod24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarKod2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzelKod22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzelKod21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzelKod23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtOzelKod15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzelKod14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzelKod12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzelKod11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzelKod13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRapor.SuspendLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.tabDetay.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDetay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secKaynakModul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secFisTipi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secIslemTipi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secKullanici, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.Pivot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(13, 69)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "Cari Ünvan"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(13, 42)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl1.TabIndex = 6
        Me.LabelControl1.Text = "Cari Kod"
        '
        'txtCarUnvan
        '
        Me.txtCarUnvan.EnterMoveNextControl = True
        Me.txtCarUnvan.Location = New System.Drawing.Point(85, 66)
        Me.txtCarUnvan.Name = "txtCarUnvan"
        Me.txtCarUnvan.Size = New System.Drawing.Size(236, 20)
        Me.txtCarUnvan.TabIndex = 1
        '
        'txtCarKod
        '
        Me.txtCarKod.EditValue = ""
        Me.txtCarKod.EnterMoveNextControl = True
        Me.txtCarKod.Location = New System.Drawing.Point(85, 39)
        Me.txtCarKod.Name = "txtCarKod"
        Me.txtCarKod.Properties.AutoHeight = False
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        Me.txtCarKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtCarKod.Size = New System.Drawing.Size(166, 20)
        Me.txtCarKod.TabIndex = 0
        Me.txtCarKod.Tag = "1"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 28)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabKriterler
        Me.XtraTabControl1.Size = New System.Drawing.Size(982, 519)
        Me.XtraTabControl1.TabIndex = 7
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabKriterler, Me.tabRapor})
        '
        'tabKriterler
        '
        Me.tabKriterler.Controls.Add(Me.GroupControl6)
        Me.tabKriterler.Controls.Add(Me.GroupControl7)
        Me.tabKriterler.Controls.Add(Me.GroupControl5)
        Me.tabKriterler.Controls.Add(Me.GroupControl2)
        Me.tabKriterler.Controls.Add(Me.GroupControl8)
        Me.tabKriterler.Controls.Add(Me.GroupControl3)
        Me.tabKriterler.Controls.Add(Me.GroupControl4)
        Me.tabKriterler.Controls.Add(Me.GroupControl1)
        Me.tabKriterler.ImageOptions.Image = My.Resources.Resources.crossdatasourcefiltering__16x16
        Me.tabKriterler.Name = "tabKriterler"
        Me.tabKriterler.Size = New System.Drawing.Size(980, 487)
        Me.tabKriterler.Text = "Kriterler"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.chkModuller)
        Me.GroupControl6.Location = New System.Drawing.Point(697, 364)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(268, 102)
        Me.GroupControl6.TabIndex = 6
        Me.GroupControl6.Text = "Kaynak"
        '
        'chkModuller
        '
        Me.chkModuller.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.chkModuller.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkModuller.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("2", "Cari", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("3", "Fatura", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("5", "Çek / Senet", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("38", "Kasa", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("39", "Banka", System.Windows.Forms.CheckState.Checked)})
        Me.chkModuller.Location = New System.Drawing.Point(2, 27)
        Me.chkModuller.MultiColumn = True
        Me.chkModuller.Name = "chkModuller"
        Me.BarManager1.SetPopupContextMenu(Me.chkModuller, Me.PopupMenu3)
        Me.chkModuller.Size = New System.Drawing.Size(264, 73)
        Me.chkModuller.TabIndex = 0
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.CheckedListBoxIslemCinsi)
        Me.GroupControl7.Location = New System.Drawing.Point(697, 218)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(268, 140)
        Me.GroupControl7.TabIndex = 5
        Me.GroupControl7.Text = "İşlem Cinsi"
        '
        'CheckedListBoxIslemCinsi
        '
        Me.CheckedListBoxIslemCinsi.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.CheckedListBoxIslemCinsi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBoxIslemCinsi.Location = New System.Drawing.Point(2, 27)
        Me.CheckedListBoxIslemCinsi.MultiColumn = True
        Me.CheckedListBoxIslemCinsi.Name = "CheckedListBoxIslemCinsi"
        Me.BarManager1.SetPopupContextMenu(Me.CheckedListBoxIslemCinsi, Me.PopupMenu2)
        Me.CheckedListBoxIslemCinsi.Size = New System.Drawing.Size(264, 111)
        Me.CheckedListBoxIslemCinsi.TabIndex = 0
        '
        'GroupControl5
        '
        Me.GroupControl5.CaptionImageOptions.Image = My.Resources.Resources.listbox_16x16
        Me.GroupControl5.Controls.Add(Me.CheckedListBoxFisTipleri)
        Me.GroupControl5.Location = New System.Drawing.Point(697, 7)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(268, 205)
        Me.GroupControl5.TabIndex = 4
        Me.GroupControl5.Text = "Fiş Tipi"
        '
        'CheckedListBoxFisTipleri
        '
        Me.CheckedListBoxFisTipleri.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.CheckedListBoxFisTipleri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBoxFisTipleri.Location = New System.Drawing.Point(2, 27)
        Me.CheckedListBoxFisTipleri.MultiColumn = True
        Me.CheckedListBoxFisTipleri.Name = "CheckedListBoxFisTipleri"
        Me.BarManager1.SetPopupContextMenu(Me.CheckedListBoxFisTipleri, Me.PopupMenu1)
        Me.CheckedListBoxFisTipleri.Size = New System.Drawing.Size(264, 176)
        Me.CheckedListBoxFisTipleri.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.txtIlkTar)
        Me.GroupControl2.Controls.Add(Me.txtSonTar)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.LabelControl15)
        Me.GroupControl2.Location = New System.Drawing.Point(21, 7)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(332, 87)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Tarih Kısıtları"
        '
        'txtIlkTar
        '
        Me.txtIlkTar.EditValue = Nothing
        Me.txtIlkTar.EnterMoveNextControl = True
        Me.txtIlkTar.Location = New System.Drawing.Point(85, 33)
        Me.txtIlkTar.MaximumSize = New System.Drawing.Size(500, 0)
        Me.txtIlkTar.MinimumSize = New System.Drawing.Size(147, 20)
        Me.txtIlkTar.Name = "txtIlkTar"
        Me.txtIlkTar.Properties.AutoHeight = False
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        Me.txtIlkTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIlkTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIlkTar.Properties.DisplayFormat.FormatString = ""
        Me.txtIlkTar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtIlkTar.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIlkTar.Properties.MaskSettings.Set("mask", "d")
        Me.txtIlkTar.Properties.MaxLength = 10
        Me.txtIlkTar.Size = New System.Drawing.Size(166, 20)
        Me.txtIlkTar.TabIndex = 0
        '
        'txtSonTar
        '
        Me.txtSonTar.EditValue = Nothing
        Me.txtSonTar.EnterMoveNextControl = True
        Me.txtSonTar.Location = New System.Drawing.Point(85, 59)
        Me.txtSonTar.MaximumSize = New System.Drawing.Size(500, 0)
        Me.txtSonTar.MinimumSize = New System.Drawing.Size(147, 20)
        Me.txtSonTar.Name = "txtSonTar"
        Me.txtSonTar.Properties.AutoHeight = False
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions3.Image"), System.Drawing.Image)
        Me.txtSonTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtSonTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSonTar.Properties.DisplayFormat.FormatString = ""
        Me.txtSonTar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSonTar.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSonTar.Properties.MaskSettings.Set("mask", "d")
        Me.txtSonTar.Properties.MaxLength = 10
        Me.txtSonTar.Size = New System.Drawing.Size(166, 20)
        Me.txtSonTar.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(13, 62)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Son Tarih"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(13, 36)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl15.TabIndex = 6
        Me.LabelControl15.Text = "İlk Tarih"
        '
        'GroupControl8
        '
        Me.GroupControl8.CaptionImageOptions.Image = My.Resources.Resources.showtestreport_16x16
        Me.GroupControl8.Controls.Add(Me.txtEkleyen)
        Me.GroupControl8.Controls.Add(Me.LabelControl17)
        Me.GroupControl8.Controls.Add(Me.LabelControl18)
        Me.GroupControl8.Controls.Add(Me.txtGuncelleyen)
        Me.GroupControl8.Location = New System.Drawing.Point(359, 340)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(332, 126)
        Me.GroupControl8.TabIndex = 3
        Me.GroupControl8.Text = "Kullanıcı Bilgileri"
        '
        'txtEkleyen
        '
        Me.txtEkleyen.EditValue = ""
        Me.txtEkleyen.EnterMoveNextControl = True
        Me.txtEkleyen.Location = New System.Drawing.Point(85, 30)
        Me.txtEkleyen.Name = "txtEkleyen"
        Me.txtEkleyen.Properties.AutoHeight = False
        Me.txtEkleyen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtEkleyen.Size = New System.Drawing.Size(166, 20)
        Me.txtEkleyen.TabIndex = 6
        Me.txtEkleyen.Tag = "5"
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(13, 33)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl17.TabIndex = 11
        Me.LabelControl17.Text = "Ekleyen"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(13, 59)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl18.TabIndex = 11
        Me.LabelControl18.Text = "Güncelleyen"
        '
        'txtGuncelleyen
        '
        Me.txtGuncelleyen.EditValue = ""
        Me.txtGuncelleyen.EnterMoveNextControl = True
        Me.txtGuncelleyen.Location = New System.Drawing.Point(85, 56)
        Me.txtGuncelleyen.Name = "txtGuncelleyen"
        Me.txtGuncelleyen.Properties.AutoHeight = False
        Me.txtGuncelleyen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtGuncelleyen.Size = New System.Drawing.Size(166, 20)
        Me.txtGuncelleyen.TabIndex = 6
        Me.txtGuncelleyen.Tag = "5"
        '
        'GroupControl3
        '
        Me.GroupControl3.CaptionImageOptions.Image = My.Resources.Resources.showtestreport_16x16
        Me.GroupControl3.Controls.Add(Me.chkBakiyesizler)
        Me.GroupControl3.Controls.Add(Me.chkAlacakBakiyesi)
        Me.GroupControl3.Controls.Add(Me.chkCalismayanKartlar)
        Me.GroupControl3.Controls.Add(Me.chkCalisanKartlar)
        Me.GroupControl3.Controls.Add(Me.chkBorcBakiyesi)
        Me.GroupControl3.Location = New System.Drawing.Point(21, 340)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(332, 126)
        Me.GroupControl3.TabIndex = 3
        Me.GroupControl3.Text = "Detay"
        '
        'chkBakiyesizler
        '
        Me.chkBakiyesizler.EnterMoveNextControl = True
        Me.chkBakiyesizler.Location = New System.Drawing.Point(165, 82)
        Me.chkBakiyesizler.Name = "chkBakiyesizler"
        Me.chkBakiyesizler.Properties.Caption = "Bakiyesizler"
        Me.chkBakiyesizler.Size = New System.Drawing.Size(130, 20)
        Me.chkBakiyesizler.TabIndex = 4
        '
        'chkAlacakBakiyesi
        '
        Me.chkAlacakBakiyesi.EditValue = True
        Me.chkAlacakBakiyesi.EnterMoveNextControl = True
        Me.chkAlacakBakiyesi.Location = New System.Drawing.Point(165, 56)
        Me.chkAlacakBakiyesi.Name = "chkAlacakBakiyesi"
        Me.chkAlacakBakiyesi.Properties.Caption = "Alacak Bakiyesi"
        Me.chkAlacakBakiyesi.Size = New System.Drawing.Size(130, 20)
        Me.chkAlacakBakiyesi.TabIndex = 3
        '
        'chkCalismayanKartlar
        '
        Me.chkCalismayanKartlar.EditValue = True
        Me.chkCalismayanKartlar.EnterMoveNextControl = True
        Me.chkCalismayanKartlar.Location = New System.Drawing.Point(11, 56)
        Me.chkCalismayanKartlar.Name = "chkCalismayanKartlar"
        Me.chkCalismayanKartlar.Properties.Caption = "Çalışmayan Kartlar"
        Me.chkCalismayanKartlar.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkCalismayanKartlar.Size = New System.Drawing.Size(130, 20)
        Me.chkCalismayanKartlar.TabIndex = 1
        '
        'chkCalisanKartlar
        '
        Me.chkCalisanKartlar.EditValue = True
        Me.chkCalisanKartlar.EnterMoveNextControl = True
        Me.chkCalisanKartlar.Location = New System.Drawing.Point(11, 30)
        Me.chkCalisanKartlar.Name = "chkCalisanKartlar"
        Me.chkCalisanKartlar.Properties.Caption = "Çalışan Kartlar"
        Me.chkCalisanKartlar.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkCalisanKartlar.Size = New System.Drawing.Size(130, 20)
        Me.chkCalisanKartlar.TabIndex = 0
        '
        'chkBorcBakiyesi
        '
        Me.chkBorcBakiyesi.EditValue = True
        Me.chkBorcBakiyesi.EnterMoveNextControl = True
        Me.chkBorcBakiyesi.Location = New System.Drawing.Point(165, 30)
        Me.chkBorcBakiyesi.Name = "chkBorcBakiyesi"
        Me.chkBorcBakiyesi.Properties.Caption = "Borç Bakiyesi"
        Me.chkBorcBakiyesi.Size = New System.Drawing.Size(130, 20)
        Me.chkBorcBakiyesi.TabIndex = 2
        '
        'GroupControl4
        '
        Me.GroupControl4.CaptionImageOptions.Image = My.Resources.Resources.filter_16x161
        Me.GroupControl4.Controls.Add(Me.lblOzkod21)
        Me.GroupControl4.Controls.Add(Me.lblOzkod23)
        Me.GroupControl4.Controls.Add(Me.LabelControl4)
        Me.GroupControl4.Controls.Add(Me.lblOzkod22)
        Me.GroupControl4.Controls.Add(Me.txtCarUnvan2)
        Me.GroupControl4.Controls.Add(Me.lblOzkod24)
        Me.GroupControl4.Controls.Add(Me.txtOzelKod25)
        Me.GroupControl4.Controls.Add(Me.lblOzkod25)
        Me.GroupControl4.Controls.Add(Me.LabelControl13)
        Me.GroupControl4.Controls.Add(Me.txtOzelKod24)
        Me.GroupControl4.Controls.Add(Me.txtCarKod2)
        Me.GroupControl4.Controls.Add(Me.txtOzelKod22)
        Me.GroupControl4.Controls.Add(Me.txtOzelKod21)
        Me.GroupControl4.Controls.Add(Me.txtOzelKod23)
        Me.GroupControl4.Location = New System.Drawing.Point(359, 100)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(332, 234)
        Me.GroupControl4.TabIndex = 2
        Me.GroupControl4.Text = "2. Kriterler"
        '
        'lblOzkod21
        '
        Me.lblOzkod21.Location = New System.Drawing.Point(13, 95)
        Me.lblOzkod21.Name = "lblOzkod21"
        Me.lblOzkod21.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod21.TabIndex = 7
        Me.lblOzkod21.Text = "Özel Kod 1"
        '
        'lblOzkod23
        '
        Me.lblOzkod23.Location = New System.Drawing.Point(13, 147)
        Me.lblOzkod23.Name = "lblOzkod23"
        Me.lblOzkod23.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod23.TabIndex = 8
        Me.lblOzkod23.Text = "Özel Kod 3"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(13, 42)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Cari Kod"
        '
        'lblOzkod22
        '
        Me.lblOzkod22.Location = New System.Drawing.Point(13, 121)
        Me.lblOzkod22.Name = "lblOzkod22"
        Me.lblOzkod22.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod22.TabIndex = 9
        Me.lblOzkod22.Text = "Özel Kod 2"
        '
        'txtCarUnvan2
        '
        Me.txtCarUnvan2.EnterMoveNextControl = True
        Me.txtCarUnvan2.Location = New System.Drawing.Point(85, 66)
        Me.txtCarUnvan2.Name = "txtCarUnvan2"
        Me.txtCarUnvan2.Size = New System.Drawing.Size(236, 20)
        Me.txtCarUnvan2.TabIndex = 1
        '
        'lblOzkod24
        '
        Me.lblOzkod24.Location = New System.Drawing.Point(13, 173)
        Me.lblOzkod24.Name = "lblOzkod24"
        Me.lblOzkod24.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod24.TabIndex = 10
        Me.lblOzkod24.Text = "Özel Kod 4"
        '
        'txtOzelKod25
        '
        Me.txtOzelKod25.EditValue = ""
        Me.txtOzelKod25.EnterMoveNextControl = True
        Me.txtOzelKod25.Location = New System.Drawing.Point(85, 196)
        Me.txtOzelKod25.Name = "txtOzelKod25"
        Me.txtOzelKod25.Properties.AutoHeight = False
        Me.txtOzelKod25.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzelKod25.Properties.MaxLength = 40
        Me.txtOzelKod25.Size = New System.Drawing.Size(166, 20)
        Me.txtOzelKod25.TabIndex = 6
        Me.txtOzelKod25.Tag = "5"
        '
        'lblOzkod25
        '
        Me.lblOzkod25.Location = New System.Drawing.Point(13, 199)
        Me.lblOzkod25.Name = "lblOzkod25"
        Me.lblOzkod25.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod25.TabIndex = 11
        Me.lblOzkod25.Text = "Özel Kod 5"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(13, 69)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl13.TabIndex = 5
        Me.LabelControl13.Text = "Cari Ünvan"
        '
        'txtOzelKod24
        '
        Me.txtOzelKod24.EditValue = ""
        Me.txtOzelKod24.EnterMoveNextControl = True
        Me.txtOzelKod24.Location = New System.Drawing.Point(85, 170)
        Me.txtOzelKod24.Name = "txtOzelKod24"
        Me.txtOzelKod24.Properties.AutoHeight = False
        Me.txtOzelKod24.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzelKod24.Properties.MaxLength = 40
        Me.txtOzelKod24.Size = New System.Drawing.Size(166, 20)
        Me.txtOzelKod24.TabIndex = 5
        Me.txtOzelKod24.Tag = "4"
        '
        'txtCarKod2
        '
        Me.txtCarKod2.EditValue = ""
        Me.txtCarKod2.EnterMoveNextControl = True
        Me.txtCarKod2.Location = New System.Drawing.Point(85, 39)
        Me.txtCarKod2.Name = "txtCarKod2"
        Me.txtCarKod2.Properties.AutoHeight = False
        EditorButtonImageOptions8.Image = CType(resources.GetObject("EditorButtonImageOptions8.Image"), System.Drawing.Image)
        Me.txtCarKod2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtCarKod2.Size = New System.Drawing.Size(166, 20)
        Me.txtCarKod2.TabIndex = 0
        Me.txtCarKod2.Tag = "2"
        '
        'txtOzelKod22
        '
        Me.txtOzelKod22.EditValue = ""
        Me.txtOzelKod22.EnterMoveNextControl = True
        Me.txtOzelKod22.Location = New System.Drawing.Point(85, 118)
        Me.txtOzelKod22.Name = "txtOzelKod22"
        Me.txtOzelKod22.Properties.AutoHeight = False
        Me.txtOzelKod22.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzelKod22.Properties.MaxLength = 40
        Me.txtOzelKod22.Size = New System.Drawing.Size(166, 20)
        Me.txtOzelKod22.TabIndex = 3
        Me.txtOzelKod22.Tag = "2"
        '
        'txtOzelKod21
        '
        Me.txtOzelKod21.EditValue = ""
        Me.txtOzelKod21.EnterMoveNextControl = True
        Me.txtOzelKod21.Location = New System.Drawing.Point(85, 92)
        Me.txtOzelKod21.Name = "txtOzelKod21"
        Me.txtOzelKod21.Properties.AutoHeight = False
        Me.txtOzelKod21.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzelKod21.Properties.MaxLength = 40
        Me.txtOzelKod21.Size = New System.Drawing.Size(166, 20)
        Me.txtOzelKod21.TabIndex = 2
        Me.txtOzelKod21.Tag = "1"
        '
        'txtOzelKod23
        '
        Me.txtOzelKod23.EditValue = ""
        Me.txtOzelKod23.EnterMoveNextControl = True
        Me.txtOzelKod23.Location = New System.Drawing.Point(85, 144)
        Me.txtOzelKod23.Name = "txtOzelKod23"
        Me.txtOzelKod23.Properties.AutoHeight = False
        Me.txtOzelKod23.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject41, SerializableAppearanceObject42, SerializableAppearanceObject43, SerializableAppearanceObject44, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzelKod23.Properties.MaxLength = 40
        Me.txtOzelKod23.Size = New System.Drawing.Size(166, 20)
        Me.txtOzelKod23.TabIndex = 4
        Me.txtOzelKod23.Tag = "3"
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = My.Resources.Resources.filter_16x16
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.txtCarUnvan)
        Me.GroupControl1.Controls.Add(Me.lblOzkod1)
        Me.GroupControl1.Controls.Add(Me.lblOzkod3)
        Me.GroupControl1.Controls.Add(Me.lblOzkod2)
        Me.GroupControl1.Controls.Add(Me.txtOzelKod15)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.lblOzkod4)
        Me.GroupControl1.Controls.Add(Me.txtOzelKod14)
        Me.GroupControl1.Controls.Add(Me.lblOzkod5)
        Me.GroupControl1.Controls.Add(Me.txtCarKod)
        Me.GroupControl1.Controls.Add(Me.txtOzelKod12)
        Me.GroupControl1.Controls.Add(Me.txtOzelKod11)
        Me.GroupControl1.Controls.Add(Me.txtOzelKod13)
        Me.GroupControl1.Location = New System.Drawing.Point(21, 100)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(332, 234)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "1. Kriterler"
        '
        'lblOzkod1
        '
        Me.lblOzkod1.Location = New System.Drawing.Point(13, 95)
        Me.lblOzkod1.Name = "lblOzkod1"
        Me.lblOzkod1.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod1.TabIndex = 6
        Me.lblOzkod1.Text = "Özel Kod 1"
        '
        'lblOzkod3
        '
        Me.lblOzkod3.Location = New System.Drawing.Point(13, 147)
        Me.lblOzkod3.Name = "lblOzkod3"
        Me.lblOzkod3.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod3.TabIndex = 6
        Me.lblOzkod3.Text = "Özel Kod 3"
        '
        'lblOzkod2
        '
        Me.lblOzkod2.Location = New System.Drawing.Point(13, 121)
        Me.lblOzkod2.Name = "lblOzkod2"
        Me.lblOzkod2.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod2.TabIndex = 6
        Me.lblOzkod2.Text = "Özel Kod 2"
        '
        'txtOzelKod15
        '
        Me.txtOzelKod15.EditValue = ""
        Me.txtOzelKod15.EnterMoveNextControl = True
        Me.txtOzelKod15.Location = New System.Drawing.Point(85, 196)
        Me.txtOzelKod15.Name = "txtOzelKod15"
        Me.txtOzelKod15.Properties.AutoHeight = False
        Me.txtOzelKod15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject45, SerializableAppearanceObject46, SerializableAppearanceObject47, SerializableAppearanceObject48, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzelKod15.Properties.MaxLength = 40
        Me.txtOzelKod15.Size = New System.Drawing.Size(166, 20)
        Me.txtOzelKod15.TabIndex = 6
        Me.txtOzelKod15.Tag = "5"
        '
        'lblOzkod4
        '
        Me.lblOzkod4.Location = New System.Drawing.Point(13, 173)
        Me.lblOzkod4.Name = "lblOzkod4"
        Me.lblOzkod4.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod4.TabIndex = 6
        Me.lblOzkod4.Text = "Özel Kod 4"
        '
        'txtOzelKod14
        '
        Me.txtOzelKod14.EditValue = ""
        Me.txtOzelKod14.EnterMoveNextControl = True
        Me.txtOzelKod14.Location = New System.Drawing.Point(85, 170)
        Me.txtOzelKod14.Name = "txtOzelKod14"
        Me.txtOzelKod14.Properties.AutoHeight = False
        Me.txtOzelKod14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions13, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject49, SerializableAppearanceObject50, SerializableAppearanceObject51, SerializableAppearanceObject52, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzelKod14.Properties.MaxLength = 40
        Me.txtOzelKod14.Size = New System.Drawing.Size(166, 20)
        Me.txtOzelKod14.TabIndex = 5
        Me.txtOzelKod14.Tag = "4"
        '
        'lblOzkod5
        '
        Me.lblOzkod5.Location = New System.Drawing.Point(13, 199)
        Me.lblOzkod5.Name = "lblOzkod5"
        Me.lblOzkod5.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod5.TabIndex = 6
        Me.lblOzkod5.Text = "Özel Kod 5"
        '
        'txtOzelKod12
        '
        Me.txtOzelKod12.EditValue = ""
        Me.txtOzelKod12.EnterMoveNextControl = True
        Me.txtOzelKod12.Location = New System.Drawing.Point(85, 118)
        Me.txtOzelKod12.Name = "txtOzelKod12"
        Me.txtOzelKod12.Properties.AutoHeight = False
        Me.txtOzelKod12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions14, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject53, SerializableAppearanceObject54, SerializableAppearanceObject55, SerializableAppearanceObject56, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzelKod12.Properties.MaxLength = 40
        Me.txtOzelKod12.Size = New System.Drawing.Size(166, 20)
        Me.txtOzelKod12.TabIndex = 3
        Me.txtOzelKod12.Tag = "2"
        '
        'txtOzelKod11
        '
        Me.txtOzelKod11.EditValue = ""
        Me.txtOzelKod11.EnterMoveNextControl = True
        Me.txtOzelKod11.Location = New System.Drawing.Point(85, 92)
        Me.txtOzelKod11.Name = "txtOzelKod11"
        Me.txtOzelKod11.Properties.AutoHeight = False
        Me.txtOzelKod11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions15, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject57, SerializableAppearanceObject58, SerializableAppearanceObject59, SerializableAppearanceObject60, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzelKod11.Properties.MaxLength = 40
        Me.txtOzelKod11.Size = New System.Drawing.Size(166, 20)
        Me.txtOzelKod11.TabIndex = 2
        Me.txtOzelKod11.Tag = "1"
        '
        'txtOzelKod13
        '
        Me.txtOzelKod13.EditValue = ""
        Me.txtOzelKod13.EnterMoveNextControl = True
        Me.txtOzelKod13.Location = New System.Drawing.Point(85, 144)
        Me.txtOzelKod13.Name = "txtOzelKod13"
        Me.txtOzelKod13.Properties.AutoHeight = False
        Me.txtOzelKod13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions16, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject61, SerializableAppearanceObject62, SerializableAppearanceObject63, SerializableAppearanceObject64, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzelKod13.Properties.MaxLength = 40
        Me.txtOzelKod13.Size = New System.Drawing.Size(166, 20)
        Me.txtOzelKod13.TabIndex = 4
        Me.txtOzelKod13.Tag = "3"
        '
        'tabRapor
        '
        Me.tabRapor.Controls.Add(Me.XtraTabControl2)
        Me.tabRapor.ImageOptions.Image = CType(resources.GetObject("tabRapor.ImageOptions.Image"), System.Drawing.Image)
        Me.tabRapor.Name = "tabRapor"
        Me.tabRapor.Size = New System.Drawing.Size(980, 487)
        Me.tabRapor.Text = "Rapor"
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.tabDetay
        Me.XtraTabControl2.Size = New System.Drawing.Size(980, 487)
        Me.XtraTabControl2.TabIndex = 2
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabDetay, Me.XtraTabPage4})
        '
        'tabDetay
        '
        Me.tabDetay.Controls.Add(Me.GridControl1)
        Me.tabDetay.Name = "tabDetay"
        Me.tabDetay.Size = New System.Drawing.Size(978, 458)
        Me.tabDetay.Text = "Detay"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridViewDetay
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secKaynakModul, Me.secFisTipi, Me.secIslemTipi, Me.secKullanici})
        Me.GridControl1.Size = New System.Drawing.Size(978, 458)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDetay})
        '
        'GridViewDetay
        '
        Me.GridViewDetay.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridViewDetay.Appearance.GroupPanel.Options.UseFont = True
        Me.GridViewDetay.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridViewDetay.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewDetay.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewDetay.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridViewDetay.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn6, Me.GridColumn20, Me.GridColumn5, Me.GridColumn22, Me.GridColumn9, Me.GridColumn7, Me.GridColumn8, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn21, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.colCARFISOZKOD1, Me.colCARFISOZKOD2, Me.colCARFISOZKOD3, Me.colCARFISACIKLAMA1, Me.colCARFISACIKLAMA2, Me.colCARFISACIKLAMA3, Me.GridColumn26, Me.GridColumn27, Me.colCARHARREFNO, Me.GridColumn4, Me.GridColumn28, Me.GridColumn29, Me.GridColumn30, Me.GridColumn34, Me.GridColumn35, Me.GridColumn36, Me.colCAROZKOD1, Me.colCAROZKOD2, Me.colCAROZKOD3, Me.colCAROZKOD4, Me.colCAROZKOD5})
        Me.GridViewDetay.CustomizationFormBounds = New System.Drawing.Rectangle(1021, 309, 250, 400)
        Me.GridViewDetay.GridControl = Me.GridControl1
        Me.GridViewDetay.GroupCount = 1
        Me.GridViewDetay.Name = "GridViewDetay"
        Me.GridViewDetay.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewDetay.OptionsBehavior.AutoExpandAllGroups = True
        Me.GridViewDetay.OptionsView.ColumnAutoWidth = False
        Me.GridViewDetay.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewDetay.OptionsView.ShowFooter = True
        Me.GridViewDetay.OptionsView.ShowGroupedColumns = True
        Me.GridViewDetay.OptionsView.ShowGroupPanel = False
        Me.GridViewDetay.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn3, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Tarih"
        Me.GridColumn1.FieldName = "TARIH"
        Me.GridColumn1.GroupFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Cari Kodu"
        Me.GridColumn2.FieldName = "CARHARCARKOD"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Cari Ünvanı"
        Me.GridColumn3.FieldName = "CARHARCARUNVAN"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsFilter.AllowFilter = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 199
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Borç"
        Me.GridColumn6.DisplayFormat.FormatString = "n2"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "BORCTUTAR"
        Me.GridColumn6.GroupFormat.FormatString = "n2"
        Me.GridColumn6.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Döviz Borç"
        Me.GridColumn20.DisplayFormat.FormatString = "n5"
        Me.GridColumn20.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn20.FieldName = "DOVBORCTUTAR"
        Me.GridColumn20.GroupFormat.FormatString = "n5"
        Me.GridColumn20.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 6
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Bakiye"
        Me.GridColumn5.DisplayFormat.FormatString = "n2"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "BAKIYE"
        Me.GridColumn5.GroupFormat.FormatString = "n2"
        Me.GridColumn5.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 5
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Döviz Bakiye"
        Me.GridColumn22.DisplayFormat.FormatString = "n5"
        Me.GridColumn22.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn22.FieldName = "DOVBAKIYE"
        Me.GridColumn22.GroupFormat.FormatString = "n5"
        Me.GridColumn22.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 8
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Kaynak Modül"
        Me.GridColumn9.ColumnEdit = Me.secKaynakModul
        Me.GridColumn9.FieldName = "CARHARKAYNAK"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 14
        '
        'secKaynakModul
        '
        Me.secKaynakModul.AutoHeight = False
        Me.secKaynakModul.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secKaynakModul.Name = "secKaynakModul"
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Fiş Tipi"
        Me.GridColumn7.ColumnEdit = Me.secFisTipi
        Me.GridColumn7.FieldName = "CARHARTIPI"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 13
        '
        'secFisTipi
        '
        Me.secFisTipi.AutoHeight = False
        Me.secFisTipi.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secFisTipi.Name = "secFisTipi"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "İşlem Tipi"
        Me.GridColumn8.ColumnEdit = Me.secIslemTipi
        Me.GridColumn8.FieldName = "CARHARISTIPNO"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 15
        '
        'secIslemTipi
        '
        Me.secIslemTipi.AutoHeight = False
        Me.secIslemTipi.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secIslemTipi.Name = "secIslemTipi"
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Evrak No"
        Me.GridColumn10.FieldName = "CARHAREVRAKNO"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 12
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Açıklama"
        Me.GridColumn11.FieldName = "CARHARACIKLAMA"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 16
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Vade Tarihi"
        Me.GridColumn12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn12.FieldName = "CARHARVADETAR"
        Me.GridColumn12.GroupFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 17
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Alacak"
        Me.GridColumn13.DisplayFormat.FormatString = "n2"
        Me.GridColumn13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn13.FieldName = "ALACAKTUTAR"
        Me.GridColumn13.GroupFormat.FormatString = "n2"
        Me.GridColumn13.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 4
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "Döviz Alacak"
        Me.GridColumn21.DisplayFormat.FormatString = "n5"
        Me.GridColumn21.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn21.FieldName = "DOVALACAKTUTAR"
        Me.GridColumn21.GroupFormat.FormatString = "n5"
        Me.GridColumn21.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 7
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Özel Kod"
        Me.GridColumn14.FieldName = "CARHAROZKOD"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 18
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Masraf Merkezi"
        Me.GridColumn15.FieldName = "CARHARMASMER"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 19
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Döviz Kodu"
        Me.GridColumn16.FieldName = "CARHARDOVKOD"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 9
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Açıklama 1"
        Me.GridColumn17.FieldName = "CARHARACIKLAMA1"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 20
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Açıklama 2"
        Me.GridColumn18.FieldName = "CARHARACIKLAMA2"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 21
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Açıklama 3"
        Me.GridColumn19.FieldName = "CARHARACIKLAMA3"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 22
        '
        'colCARFISOZKOD1
        '
        Me.colCARFISOZKOD1.Caption = "Fiş Özel Kod 1"
        Me.colCARFISOZKOD1.FieldName = "CARFISOZKOD1"
        Me.colCARFISOZKOD1.Name = "colCARFISOZKOD1"
        Me.colCARFISOZKOD1.Visible = True
        Me.colCARFISOZKOD1.VisibleIndex = 23
        '
        'colCARFISOZKOD2
        '
        Me.colCARFISOZKOD2.Caption = "Fiş Özel Kod 2"
        Me.colCARFISOZKOD2.FieldName = "CARFISOZKOD2"
        Me.colCARFISOZKOD2.Name = "colCARFISOZKOD2"
        Me.colCARFISOZKOD2.Visible = True
        Me.colCARFISOZKOD2.VisibleIndex = 24
        '
        'colCARFISOZKOD3
        '
        Me.colCARFISOZKOD3.Caption = "Fiş Özel Kod 3"
        Me.colCARFISOZKOD3.FieldName = "CARFISOZKOD3"
        Me.colCARFISOZKOD3.Name = "colCARFISOZKOD3"
        Me.colCARFISOZKOD3.Visible = True
        Me.colCARFISOZKOD3.VisibleIndex = 25
        '
        'colCARFISACIKLAMA1
        '
        Me.colCARFISACIKLAMA1.Caption = "Fiş Açıklama 1"
        Me.colCARFISACIKLAMA1.FieldName = "CARFISACIKLAMA1"
        Me.colCARFISACIKLAMA1.Name = "colCARFISACIKLAMA1"
        Me.colCARFISACIKLAMA1.Visible = True
        Me.colCARFISACIKLAMA1.VisibleIndex = 26
        '
        'colCARFISACIKLAMA2
        '
        Me.colCARFISACIKLAMA2.Caption = "Fiş Açıklama 2"
        Me.colCARFISACIKLAMA2.FieldName = "CARFISACIKLAMA2"
        Me.colCARFISACIKLAMA2.Name = "colCARFISACIKLAMA2"
        Me.colCARFISACIKLAMA2.Visible = True
        Me.colCARFISACIKLAMA2.VisibleIndex = 27
        '
        'colCARFISACIKLAMA3
        '
        Me.colCARFISACIKLAMA3.Caption = "Fiş Açıklama 3"
        Me.colCARFISACIKLAMA3.FieldName = "CARFISACIKLAMA3"
        Me.colCARFISACIKLAMA3.Name = "colCARFISACIKLAMA3"
        Me.colCARFISACIKLAMA3.Visible = True
        Me.colCARFISACIKLAMA3.VisibleIndex = 28
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "Bilgi İşlem No"
        Me.GridColumn26.FieldName = "CARFISEVRAKNO2"
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 29
        '
        'GridColumn27
        '
        Me.GridColumn27.Caption = "Fiş Evrak No"
        Me.GridColumn27.FieldName = "CARFISEVRAKNO1"
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 30
        '
        'colCARHARREFNO
        '
        Me.colCARHARREFNO.Caption = "GridColumn4"
        Me.colCARHARREFNO.FieldName = "CARHARREFNO"
        Me.colCARHARREFNO.Name = "colCARHARREFNO"
        Me.colCARHARREFNO.OptionsColumn.ShowInCustomizationForm = False
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Ekleyen"
        Me.GridColumn4.ColumnEdit = Me.secKullanici
        Me.GridColumn4.FieldName = "SIRLOGILKKULKOD"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 36
        '
        'secKullanici
        '
        Me.secKullanici.AutoHeight = False
        Me.secKullanici.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secKullanici.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("KULKOD", "Kullanıcı Kodu"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("KULADI", "Kullanıcı Adı")})
        Me.secKullanici.Name = "secKullanici"
        Me.secKullanici.NullText = ""
        '
        'GridColumn28
        '
        Me.GridColumn28.Caption = "Ekleme Tarihi"
        Me.GridColumn28.FieldName = "SIRLOGILKTAR"
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.Visible = True
        Me.GridColumn28.VisibleIndex = 37
        '
        'GridColumn29
        '
        Me.GridColumn29.Caption = "Güncelleyen"
        Me.GridColumn29.ColumnEdit = Me.secKullanici
        Me.GridColumn29.FieldName = "SIRLOGSONKULKOD"
        Me.GridColumn29.Name = "GridColumn29"
        Me.GridColumn29.Visible = True
        Me.GridColumn29.VisibleIndex = 38
        '
        'GridColumn30
        '
        Me.GridColumn30.Caption = "Güncelleme Tarihi"
        Me.GridColumn30.FieldName = "SIRLOGSONTAR"
        Me.GridColumn30.Name = "GridColumn30"
        Me.GridColumn30.Visible = True
        Me.GridColumn30.VisibleIndex = 39
        '
        'GridColumn34
        '
        Me.GridColumn34.Caption = "Döviz Kuru"
        Me.GridColumn34.DisplayFormat.FormatString = "n5"
        Me.GridColumn34.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn34.FieldName = "CARHARDOVKUR"
        Me.GridColumn34.GroupFormat.FormatString = "n5"
        Me.GridColumn34.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn34.Name = "GridColumn34"
        Me.GridColumn34.Visible = True
        Me.GridColumn34.VisibleIndex = 11
        '
        'GridColumn35
        '
        Me.GridColumn35.Caption = "Döviz Türü"
        Me.GridColumn35.FieldName = "CARHARDOVTUR"
        Me.GridColumn35.Name = "GridColumn35"
        Me.GridColumn35.Visible = True
        Me.GridColumn35.VisibleIndex = 10
        '
        'GridColumn36
        '
        Me.GridColumn36.Caption = "Döviz Tutar"
        Me.GridColumn36.DisplayFormat.FormatString = "n5"
        Me.GridColumn36.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn36.FieldName = "CARHARDOVTUTAR"
        Me.GridColumn36.GroupFormat.FormatString = "n5"
        Me.GridColumn36.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn36.Name = "GridColumn36"
        '
        'colCAROZKOD1
        '
        Me.colCAROZKOD1.Caption = "Özel Kod 1"
        Me.colCAROZKOD1.FieldName = "CAROZKOD1"
        Me.colCAROZKOD1.Name = "colCAROZKOD1"
        Me.colCAROZKOD1.Visible = True
        Me.colCAROZKOD1.VisibleIndex = 31
        '
        'colCAROZKOD2
        '
        Me.colCAROZKOD2.Caption = "Özel Kod 2"
        Me.colCAROZKOD2.FieldName = "CAROZKOD2"
        Me.colCAROZKOD2.Name = "colCAROZKOD2"
        Me.colCAROZKOD2.Visible = True
        Me.colCAROZKOD2.VisibleIndex = 32
        '
        'colCAROZKOD3
        '
        Me.colCAROZKOD3.Caption = "Özel Kod 3"
        Me.colCAROZKOD3.FieldName = "CAROZKOD3"
        Me.colCAROZKOD3.Name = "colCAROZKOD3"
        Me.colCAROZKOD3.Visible = True
        Me.colCAROZKOD3.VisibleIndex = 33
        '
        'colCAROZKOD4
        '
        Me.colCAROZKOD4.Caption = "Özel Kod 4"
        Me.colCAROZKOD4.FieldName = "CAROZKOD4"
        Me.colCAROZKOD4.Name = "colCAROZKOD4"
        Me.colCAROZKOD4.Visible = True
        Me.colCAROZKOD4.VisibleIndex = 34
        '
        'colCAROZKOD5
        '
        Me.colCAROZKOD5.Caption = "Özel Kod 5"
        Me.colCAROZKOD5.FieldName = "CAROZKOD5"
        Me.colCAROZKOD5.Name = "colCAROZKOD5"
        Me.colCAROZKOD5.Visible = True
        Me.colCAROZKOD5.VisibleIndex = 35
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.Pivot)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(978, 458)
        Me.XtraTabPage4.Text = "Özet"
        '
        'Pivot
        '
        Me.Pivot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pivot.Location = New System.Drawing.Point(0, 0)
        Me.Pivot.Name = "Pivot"
        Me.Pivot.Size = New System.Drawing.Size(978, 458)
        Me.Pivot.TabIndex = 0
        '
        'PivotGridField1
        '
        Me.PivotGridField1.Name = "PivotGridField1"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnListe, Me.btnTemizle, Me.btnKapat, Me.btnDisaVer, Me.btnYazdir, Me.btnFisTipiTumIsaretle, Me.btnFisTipiTumKaldir, Me.BarButtonItem1, Me.BarButtonItem2, Me.btnIslemCinsiTumIsaretle, Me.btnIslemCinsiTumKaldir, Me.btnIslemTipiTumIsaretle, Me.btnIslemTipiTumKaldir, Me.btnModulTumIsaretle, Me.btnModulTumKaldir})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 15
        '
        'PopupMenu3
        '
        Me.PopupMenu3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnModulTumIsaretle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnModulTumKaldir)})
        Me.PopupMenu3.Manager = Me.BarManager1
        Me.PopupMenu3.Name = "PopupMenu3"
        '
        'btnModulTumIsaretle
        '
        Me.btnModulTumIsaretle.Caption = "Tümünü İşaretle"
        Me.btnModulTumIsaretle.Id = 13
        Me.btnModulTumIsaretle.ImageOptions.Image = CType(resources.GetObject("btnModulTumIsaretle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnModulTumIsaretle.ImageOptions.LargeImage = CType(resources.GetObject("btnModulTumIsaretle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnModulTumIsaretle.Name = "btnModulTumIsaretle"
        Me.btnModulTumIsaretle.Tag = "ModulIsaretle"
        '
        'btnModulTumKaldir
        '
        Me.btnModulTumKaldir.Caption = "Tümünü Kaldır"
        Me.btnModulTumKaldir.Id = 14
        Me.btnModulTumKaldir.ImageOptions.Image = CType(resources.GetObject("btnModulTumKaldir.ImageOptions.Image"), System.Drawing.Image)
        Me.btnModulTumKaldir.ImageOptions.LargeImage = CType(resources.GetObject("btnModulTumKaldir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnModulTumKaldir.Name = "btnModulTumKaldir"
        Me.btnModulTumKaldir.Tag = "ModulKaldir"
        '
        'PopupMenu2
        '
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnIslemTipiTumIsaretle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnIslemTipiTumKaldir)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'btnIslemTipiTumIsaretle
        '
        Me.btnIslemTipiTumIsaretle.Caption = "Tümünü İşaretle"
        Me.btnIslemTipiTumIsaretle.Id = 11
        Me.btnIslemTipiTumIsaretle.ImageOptions.Image = CType(resources.GetObject("btnIslemTipiTumIsaretle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnIslemTipiTumIsaretle.ImageOptions.LargeImage = CType(resources.GetObject("btnIslemTipiTumIsaretle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnIslemTipiTumIsaretle.Name = "btnIslemTipiTumIsaretle"
        Me.btnIslemTipiTumIsaretle.Tag = "IslemCinsiIsaretle"
        '
        'btnIslemTipiTumKaldir
        '
        Me.btnIslemTipiTumKaldir.Caption = "Tümünü Kaldır"
        Me.btnIslemTipiTumKaldir.Id = 12
        Me.btnIslemTipiTumKaldir.ImageOptions.Image = CType(resources.GetObject("btnIslemTipiTumKaldir.ImageOptions.Image"), System.Drawing.Image)
        Me.btnIslemTipiTumKaldir.ImageOptions.LargeImage = CType(resources.GetObject("btnIslemTipiTumKaldir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnIslemTipiTumKaldir.Name = "btnIslemTipiTumKaldir"
        Me.btnIslemTipiTumKaldir.Tag = "IslemCinsiKaldir"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnFisTipiTumIsaretle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFisTipiTumKaldir)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'btnFisTipiTumIsaretle
        '
        Me.btnFisTipiTumIsaretle.Caption = "Tümünü İşaretle"
        Me.btnFisTipiTumIsaretle.Id = 5
        Me.btnFisTipiTumIsaretle.ImageOptions.Image = CType(resources.GetObject("btnFisTipiTumIsaretle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFisTipiTumIsaretle.ImageOptions.LargeImage = CType(resources.GetObject("btnFisTipiTumIsaretle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnFisTipiTumIsaretle.Name = "btnFisTipiTumIsaretle"
        Me.btnFisTipiTumIsaretle.Tag = "FisTipiIsaretle"
        '
        'btnFisTipiTumKaldir
        '
        Me.btnFisTipiTumKaldir.Caption = "Tümünü Kaldır"
        Me.btnFisTipiTumKaldir.Id = 6
        Me.btnFisTipiTumKaldir.ImageOptions.Image = CType(resources.GetObject("btnFisTipiTumKaldir.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFisTipiTumKaldir.ImageOptions.LargeImage = CType(resources.GetObject("btnFisTipiTumKaldir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnFisTipiTumKaldir.Name = "btnFisTipiTumKaldir"
        Me.btnFisTipiTumKaldir.Tag = "FisTipiKaldir"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnListe, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnTemizle, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDisaVer, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYazdir, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKapat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar2.OptionsBar.DrawBorder = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'btnListe
        '
        Me.btnListe.Caption = "Listele"
        Me.btnListe.Id = 0
        Me.btnListe.ImageOptions.Image = CType(resources.GetObject("btnListe.ImageOptions.Image"), System.Drawing.Image)
        Me.btnListe.ImageOptions.LargeImage = CType(resources.GetObject("btnListe.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnListe.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
        Me.btnListe.Name = "btnListe"
        '
        'btnTemizle
        '
        Me.btnTemizle.Caption = "Temizle"
        Me.btnTemizle.Id = 1
        Me.btnTemizle.ImageOptions.Image = CType(resources.GetObject("btnTemizle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTemizle.ImageOptions.LargeImage = CType(resources.GetObject("btnTemizle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnTemizle.Name = "btnTemizle"
        '
        'btnDisaVer
        '
        Me.btnDisaVer.Caption = "Dışa Ver"
        Me.btnDisaVer.Id = 3
        Me.btnDisaVer.ImageOptions.Image = CType(resources.GetObject("btnDisaVer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDisaVer.ImageOptions.LargeImage = CType(resources.GetObject("btnDisaVer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDisaVer.Name = "btnDisaVer"
        '
        'btnYazdir
        '
        Me.btnYazdir.Caption = "Yazdır"
        Me.btnYazdir.Id = 4
        Me.btnYazdir.ImageOptions.Image = CType(resources.GetObject("btnYazdir.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYazdir.ImageOptions.LargeImage = CType(resources.GetObject("btnYazdir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYazdir.Name = "btnYazdir"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.Id = 2
        Me.btnKapat.ImageOptions.Image = CType(resources.GetObject("btnKapat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKapat.ImageOptions.LargeImage = CType(resources.GetObject("btnKapat.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKapat.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
        Me.btnKapat.Name = "btnKapat"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(982, 28)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 547)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(982, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 28)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 519)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(982, 28)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 519)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Id = 7
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "BarButtonItem2"
        Me.BarButtonItem2.Id = 8
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'btnIslemCinsiTumIsaretle
        '
        Me.btnIslemCinsiTumIsaretle.Caption = "Tümünü İşaretle"
        Me.btnIslemCinsiTumIsaretle.Id = 9
        Me.btnIslemCinsiTumIsaretle.ImageOptions.Image = CType(resources.GetObject("btnIslemCinsiTumIsaretle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnIslemCinsiTumIsaretle.ImageOptions.LargeImage = CType(resources.GetObject("btnIslemCinsiTumIsaretle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnIslemCinsiTumIsaretle.Name = "btnIslemCinsiTumIsaretle"
        Me.btnIslemCinsiTumIsaretle.Tag = "islemtipikaldir"
        '
        'btnIslemCinsiTumKaldir
        '
        Me.btnIslemCinsiTumKaldir.Caption = "Tümünü Kaldır"
        Me.btnIslemCinsiTumKaldir.Id = 10
        Me.btnIslemCinsiTumKaldir.ImageOptions.Image = CType(resources.GetObject("btnIslemCinsiTumKaldir.ImageOptions.Image"), System.Drawing.Image)
        Me.btnIslemCinsiTumKaldir.ImageOptions.LargeImage = CType(resources.GetObject("btnIslemCinsiTumKaldir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnIslemCinsiTumKaldir.Name = "btnIslemCinsiTumKaldir"
        '
        'FrmRprCarEkstre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(982, 547)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Image = My.Resources.Resources.boreport2_16x161
        Me.Name = "FrmRprCarEkstre"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cari Ekstre"
        CType(Me.txtCarUnvan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabKriterler.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.chkModuller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        CType(Me.CheckedListBoxIslemCinsi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.CheckedListBoxFisTipleri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtIlkTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIlkTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSonTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSonTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.GroupControl8.PerformLayout()
        CType(Me.txtEkleyen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGuncelleyen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.chkBakiyesizler.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAlacakBakiyesi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCalismayanKartlar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCalisanKartlar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBorcBakiyesi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.txtCarUnvan2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzelKod25.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzelKod24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarKod2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzelKod22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzelKod21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzelKod23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtOzelKod15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzelKod14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzelKod12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzelKod11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzelKod13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRapor.ResumeLayout(False)
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.tabDetay.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDetay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secKaynakModul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secFisTipi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secIslemTipi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secKullanici, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.Pivot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
