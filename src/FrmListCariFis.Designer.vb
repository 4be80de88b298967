<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListCariFis
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListCariFis))
        Me.splitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.gridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.gridViewFisListesi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secmodul = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.gridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARFISOZKOD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARFISOZKOD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARFISOZKOD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARFISACIKLAMA1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARFISACIKLAMA2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARFISACIKLAMA3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secKullanici = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.gridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn32 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn33 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn34 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn35 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn36 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn37 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn38 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn39 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn42 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn43 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn49 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn62 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn63 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.gridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.gridViewKalemListesi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gridColumn40 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn41 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn44 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn45 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secIslemTipi = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.gridColumn46 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn47 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn48 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn52 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secGCFLAGMuh = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.gridColumn53 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn54 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn55 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn56 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn57 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn58 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridColumn59 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.btnyenifis = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeciliCariyeYeniFis = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYeniCari = New DevExpress.XtraBars.BarButtonItem()
        Me.btnduzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEntegreFisDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnyenile = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.btnFisListesiDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKalemListesiDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnkapat = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        CType(Me.splitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitContainerControl1.Panel1.SuspendLayout()
        CType(Me.splitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitContainerControl1.Panel2.SuspendLayout()
        Me.splitContainerControl1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.gridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewFisListesi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secmodul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secKullanici, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.gridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewKalemListesi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secIslemTipi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secGCFLAGMuh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'splitContainerControl1
        '
        Me.splitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitContainerControl1.Horizontal = False
        Me.splitContainerControl1.Location = New System.Drawing.Point(0, 28)
        Me.splitContainerControl1.Name = "splitContainerControl1"
        '
        'splitContainerControl1.Panel1
        '
        Me.splitContainerControl1.Panel1.Controls.Add(Me.GroupControl1)
        Me.splitContainerControl1.Panel1.Text = "Panel1"
        '
        'splitContainerControl1.Panel2
        '
        Me.splitContainerControl1.Panel2.Controls.Add(Me.GroupControl2)
        Me.splitContainerControl1.Panel2.Text = "Panel2"
        Me.splitContainerControl1.Size = New System.Drawing.Size(1472, 692)
        Me.splitContainerControl1.SplitterPosition = 275
        Me.splitContainerControl1.TabIndex = 2
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.gridControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1472, 275)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Fiş Listesi"
        '
        'gridControl1
        '
        Me.gridControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridControl1.Location = New System.Drawing.Point(2, 27)
        Me.gridControl1.MainView = Me.gridViewFisListesi
        Me.gridControl1.Name = "gridControl1"
        Me.gridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secmodul, Me.secKullanici})
        Me.gridControl1.Size = New System.Drawing.Size(1468, 246)
        Me.gridControl1.TabIndex = 0
        Me.gridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewFisListesi})
        '
        'gridViewFisListesi
        '
        Me.gridViewFisListesi.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gridViewFisListesi.Appearance.HeaderPanel.Options.UseFont = True
        Me.gridViewFisListesi.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gridViewFisListesi.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridViewFisListesi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.gridColumn1, Me.gridColumn2, Me.gridColumn3, Me.gridColumn4, Me.gridColumn5, Me.gridColumn6, Me.gridColumn7, Me.gridColumn8, Me.gridColumn9, Me.gridColumn10, Me.colCARFISOZKOD1, Me.colCARFISOZKOD2, Me.colCARFISOZKOD3, Me.colCARFISACIKLAMA1, Me.colCARFISACIKLAMA2, Me.colCARFISACIKLAMA3, Me.gridColumn17, Me.gridColumn18, Me.gridColumn19, Me.gridColumn20, Me.gridColumn21, Me.gridColumn22, Me.gridColumn23, Me.gridColumn24, Me.gridColumn25, Me.gridColumn26, Me.gridColumn27, Me.gridColumn28, Me.gridColumn29, Me.gridColumn30, Me.gridColumn31, Me.gridColumn32, Me.gridColumn33, Me.gridColumn34, Me.gridColumn35, Me.gridColumn36, Me.gridColumn37, Me.gridColumn38, Me.gridColumn39, Me.GridColumn42, Me.GridColumn43, Me.GridColumn49, Me.GridColumn62, Me.GridColumn63})
        Me.gridViewFisListesi.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridViewFisListesi.GridControl = Me.gridControl1
        Me.gridViewFisListesi.Name = "gridViewFisListesi"
        Me.gridViewFisListesi.OptionsBehavior.Editable = False
        Me.gridViewFisListesi.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridViewFisListesi.OptionsView.ColumnAutoWidth = False
        Me.gridViewFisListesi.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridViewFisListesi.OptionsView.ShowGroupPanel = False
        Me.gridViewFisListesi.OptionsView.ShowIndicator = False
        Me.gridViewFisListesi.RowHeight = 25
        '
        'gridColumn1
        '
        Me.gridColumn1.Caption = "Fiş Tarihi"
        Me.gridColumn1.FieldName = "CARFISTAR"
        Me.gridColumn1.Name = "gridColumn1"
        Me.gridColumn1.Visible = True
        Me.gridColumn1.VisibleIndex = 0
        '
        'gridColumn2
        '
        Me.gridColumn2.Caption = "Fiş Ref. No"
        Me.gridColumn2.FieldName = "CARFISREFNO"
        Me.gridColumn2.Name = "gridColumn2"
        Me.gridColumn2.Visible = True
        Me.gridColumn2.VisibleIndex = 1
        '
        'gridColumn3
        '
        Me.gridColumn3.Caption = "Fiş Tip No"
        Me.gridColumn3.FieldName = "CARFISTIPI"
        Me.gridColumn3.Name = "gridColumn3"
        '
        'gridColumn4
        '
        Me.gridColumn4.Caption = "Kaynak Program"
        Me.gridColumn4.ColumnEdit = Me.secmodul
        Me.gridColumn4.FieldName = "CARFISKAYNAK"
        Me.gridColumn4.Name = "gridColumn4"
        Me.gridColumn4.Visible = True
        Me.gridColumn4.VisibleIndex = 3
        '
        'secmodul
        '
        Me.secmodul.AutoHeight = False
        Me.secmodul.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secmodul.Name = "secmodul"
        Me.secmodul.NullText = ""
        '
        'gridColumn5
        '
        Me.gridColumn5.Caption = "Karşı Fiş Referans No"
        Me.gridColumn5.FieldName = "CARFISKARREFNO"
        Me.gridColumn5.Name = "gridColumn5"
        Me.gridColumn5.Visible = True
        Me.gridColumn5.VisibleIndex = 4
        '
        'gridColumn6
        '
        Me.gridColumn6.Caption = "Muhasebe Fiş Ref. No"
        Me.gridColumn6.FieldName = "CARFISMUHREFNO"
        Me.gridColumn6.Name = "gridColumn6"
        Me.gridColumn6.Visible = True
        Me.gridColumn6.VisibleIndex = 5
        '
        'gridColumn7
        '
        Me.gridColumn7.Caption = "Cari Kodu"
        Me.gridColumn7.FieldName = "CARFISCARKOD"
        Me.gridColumn7.Name = "gridColumn7"
        Me.gridColumn7.Visible = True
        Me.gridColumn7.VisibleIndex = 6
        '
        'gridColumn8
        '
        Me.gridColumn8.Caption = "Cari Ünvanı"
        Me.gridColumn8.FieldName = "CARFISCARUNVAN"
        Me.gridColumn8.Name = "gridColumn8"
        Me.gridColumn8.Visible = True
        Me.gridColumn8.VisibleIndex = 7
        '
        'gridColumn9
        '
        Me.gridColumn9.Caption = "Cari Karşı Kodu"
        Me.gridColumn9.FieldName = "CARFISCARKARSIKOD"
        Me.gridColumn9.Name = "gridColumn9"
        Me.gridColumn9.Visible = True
        Me.gridColumn9.VisibleIndex = 15
        '
        'gridColumn10
        '
        Me.gridColumn10.Caption = "Cari Karşı Ünvanı"
        Me.gridColumn10.FieldName = "CARFISCARKARSIUNVAN"
        Me.gridColumn10.Name = "gridColumn10"
        Me.gridColumn10.Visible = True
        Me.gridColumn10.VisibleIndex = 16
        '
        'colCARFISOZKOD1
        '
        Me.colCARFISOZKOD1.Caption = "Özel Kod 1"
        Me.colCARFISOZKOD1.FieldName = "CARFISOZKOD1"
        Me.colCARFISOZKOD1.Name = "colCARFISOZKOD1"
        Me.colCARFISOZKOD1.Visible = True
        Me.colCARFISOZKOD1.VisibleIndex = 17
        Me.colCARFISOZKOD1.Width = 70
        '
        'colCARFISOZKOD2
        '
        Me.colCARFISOZKOD2.Caption = "Özel Kod 2"
        Me.colCARFISOZKOD2.FieldName = "CARFISOZKOD2"
        Me.colCARFISOZKOD2.Name = "colCARFISOZKOD2"
        Me.colCARFISOZKOD2.Visible = True
        Me.colCARFISOZKOD2.VisibleIndex = 18
        '
        'colCARFISOZKOD3
        '
        Me.colCARFISOZKOD3.Caption = "Özel Kod 3"
        Me.colCARFISOZKOD3.FieldName = "CARFISOZKOD3"
        Me.colCARFISOZKOD3.Name = "colCARFISOZKOD3"
        Me.colCARFISOZKOD3.Visible = True
        Me.colCARFISOZKOD3.VisibleIndex = 19
        '
        'colCARFISACIKLAMA1
        '
        Me.colCARFISACIKLAMA1.Caption = "Açıklama 1"
        Me.colCARFISACIKLAMA1.FieldName = "CARFISACIKLAMA1"
        Me.colCARFISACIKLAMA1.Name = "colCARFISACIKLAMA1"
        Me.colCARFISACIKLAMA1.Visible = True
        Me.colCARFISACIKLAMA1.VisibleIndex = 20
        '
        'colCARFISACIKLAMA2
        '
        Me.colCARFISACIKLAMA2.Caption = "Açıklama 2"
        Me.colCARFISACIKLAMA2.FieldName = "CARFISACIKLAMA2"
        Me.colCARFISACIKLAMA2.Name = "colCARFISACIKLAMA2"
        Me.colCARFISACIKLAMA2.Visible = True
        Me.colCARFISACIKLAMA2.VisibleIndex = 21
        '
        'colCARFISACIKLAMA3
        '
        Me.colCARFISACIKLAMA3.Caption = "Açıklama 3"
        Me.colCARFISACIKLAMA3.FieldName = "CARFISACIKLAMA3"
        Me.colCARFISACIKLAMA3.Name = "colCARFISACIKLAMA3"
        Me.colCARFISACIKLAMA3.Visible = True
        Me.colCARFISACIKLAMA3.VisibleIndex = 22
        '
        'gridColumn17
        '
        Me.gridColumn17.Caption = "Evrak No 1"
        Me.gridColumn17.FieldName = "CARFISEVRAKNO1"
        Me.gridColumn17.Name = "gridColumn17"
        Me.gridColumn17.Visible = True
        Me.gridColumn17.VisibleIndex = 23
        '
        'gridColumn18
        '
        Me.gridColumn18.Caption = "Evrak No 2"
        Me.gridColumn18.FieldName = "CARFISEVRAKNO2"
        Me.gridColumn18.Name = "gridColumn18"
        Me.gridColumn18.Visible = True
        Me.gridColumn18.VisibleIndex = 24
        '
        'gridColumn19
        '
        Me.gridColumn19.Caption = "Evrak No 3"
        Me.gridColumn19.FieldName = "CARFISEVRAKNO3"
        Me.gridColumn19.Name = "gridColumn19"
        Me.gridColumn19.Visible = True
        Me.gridColumn19.VisibleIndex = 25
        '
        'gridColumn20
        '
        Me.gridColumn20.Caption = "Döviz Tarihi"
        Me.gridColumn20.FieldName = "CARFISDOVTAR"
        Me.gridColumn20.Name = "gridColumn20"
        Me.gridColumn20.Visible = True
        Me.gridColumn20.VisibleIndex = 26
        '
        'gridColumn21
        '
        Me.gridColumn21.Caption = "TL Borç Toplamı"
        Me.gridColumn21.DisplayFormat.FormatString = "n2"
        Me.gridColumn21.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn21.FieldName = "CARFISBORCTOP"
        Me.gridColumn21.GroupFormat.FormatString = "n2"
        Me.gridColumn21.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn21.Name = "gridColumn21"
        Me.gridColumn21.Visible = True
        Me.gridColumn21.VisibleIndex = 8
        '
        'gridColumn22
        '
        Me.gridColumn22.Caption = "TL Alacak Toplamı"
        Me.gridColumn22.DisplayFormat.FormatString = "n2"
        Me.gridColumn22.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn22.FieldName = "CARFISALACAKTOP"
        Me.gridColumn22.GroupFormat.FormatString = "n2"
        Me.gridColumn22.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn22.Name = "gridColumn22"
        Me.gridColumn22.Visible = True
        Me.gridColumn22.VisibleIndex = 9
        '
        'gridColumn23
        '
        Me.gridColumn23.Caption = "Döviz Borç Toplamı"
        Me.gridColumn23.DisplayFormat.FormatString = "n5"
        Me.gridColumn23.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn23.FieldName = "CARFISDOVBORCTOP"
        Me.gridColumn23.GroupFormat.FormatString = "n5"
        Me.gridColumn23.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn23.Name = "gridColumn23"
        Me.gridColumn23.Visible = True
        Me.gridColumn23.VisibleIndex = 10
        '
        'gridColumn24
        '
        Me.gridColumn24.Caption = "Döviz Alacak Toplamı"
        Me.gridColumn24.DisplayFormat.FormatString = "n5"
        Me.gridColumn24.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn24.FieldName = "CARFISDOVALACAKTOP"
        Me.gridColumn24.GroupFormat.FormatString = "n5"
        Me.gridColumn24.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn24.Name = "gridColumn24"
        Me.gridColumn24.Visible = True
        Me.gridColumn24.VisibleIndex = 11
        '
        'gridColumn25
        '
        Me.gridColumn25.Caption = "Hazırlayan"
        Me.gridColumn25.ColumnEdit = Me.secKullanici
        Me.gridColumn25.DisplayFormat.FormatString = "n5"
        Me.gridColumn25.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn25.FieldName = "CARFISHAZKOD"
        Me.gridColumn25.GroupFormat.FormatString = "n5"
        Me.gridColumn25.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn25.Name = "gridColumn25"
        '
        'secKullanici
        '
        Me.secKullanici.AutoHeight = False
        Me.secKullanici.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secKullanici.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("KULKOD", "Kullanıcı Kodu"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("KULADI", "Kullanıcı Adı")})
        Me.secKullanici.Name = "secKullanici"
        '
        'gridColumn26
        '
        Me.gridColumn26.Caption = "Hazırlanma Tarihi"
        Me.gridColumn26.FieldName = "CARFISHAZTAR"
        Me.gridColumn26.Name = "gridColumn26"
        '
        'gridColumn27
        '
        Me.gridColumn27.Caption = "Hazırlayan Notu"
        Me.gridColumn27.FieldName = "CARFISHAZNOT"
        Me.gridColumn27.Name = "gridColumn27"
        '
        'gridColumn28
        '
        Me.gridColumn28.Caption = "Kontrol Eden"
        Me.gridColumn28.ColumnEdit = Me.secKullanici
        Me.gridColumn28.FieldName = "CARFISKONTKOD"
        Me.gridColumn28.Name = "gridColumn28"
        '
        'gridColumn29
        '
        Me.gridColumn29.Caption = "Kontrol Tarihi"
        Me.gridColumn29.DisplayFormat.FormatString = "d"
        Me.gridColumn29.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.gridColumn29.FieldName = "CARFISKONTTAR"
        Me.gridColumn29.Name = "gridColumn29"
        '
        'gridColumn30
        '
        Me.gridColumn30.Caption = "Kontrol Notu"
        Me.gridColumn30.FieldName = "CARFISKONTNOT"
        Me.gridColumn30.Name = "gridColumn30"
        '
        'gridColumn31
        '
        Me.gridColumn31.Caption = "Onaylayan"
        Me.gridColumn31.ColumnEdit = Me.secKullanici
        Me.gridColumn31.FieldName = "CARFISONAYKOD"
        Me.gridColumn31.Name = "gridColumn31"
        '
        'gridColumn32
        '
        Me.gridColumn32.Caption = "Onaylama Tarihi"
        Me.gridColumn32.FieldName = "CARFISONAYTAR"
        Me.gridColumn32.Name = "gridColumn32"
        '
        'gridColumn33
        '
        Me.gridColumn33.Caption = "Onaylayan Notu"
        Me.gridColumn33.FieldName = "CARFISONAYNOT"
        Me.gridColumn33.Name = "gridColumn33"
        '
        'gridColumn34
        '
        Me.gridColumn34.Caption = "Masraf Merkezi"
        Me.gridColumn34.FieldName = "CARFISMARMER"
        Me.gridColumn34.Name = "gridColumn34"
        '
        'gridColumn35
        '
        Me.gridColumn35.Caption = "Seviye No"
        Me.gridColumn35.FieldName = "CARFISSEVNO"
        Me.gridColumn35.Name = "gridColumn35"
        '
        'gridColumn36
        '
        Me.gridColumn36.Caption = "Şube Kodu"
        Me.gridColumn36.FieldName = "CARFISISYKOD"
        Me.gridColumn36.Name = "gridColumn36"
        '
        'gridColumn37
        '
        Me.gridColumn37.Caption = "Döviz Kodu"
        Me.gridColumn37.FieldName = "CARFISDOVKOD"
        Me.gridColumn37.Name = "gridColumn37"
        Me.gridColumn37.Visible = True
        Me.gridColumn37.VisibleIndex = 12
        '
        'gridColumn38
        '
        Me.gridColumn38.Caption = "Döviz Türü"
        Me.gridColumn38.FieldName = "CARFISDOVTUR"
        Me.gridColumn38.Name = "gridColumn38"
        Me.gridColumn38.Visible = True
        Me.gridColumn38.VisibleIndex = 14
        '
        'gridColumn39
        '
        Me.gridColumn39.Caption = "Döviz Kuru"
        Me.gridColumn39.DisplayFormat.FormatString = "n5"
        Me.gridColumn39.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn39.FieldName = "CARFISDOVKUR"
        Me.gridColumn39.GroupFormat.FormatString = "n5"
        Me.gridColumn39.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn39.Name = "gridColumn39"
        Me.gridColumn39.Visible = True
        Me.gridColumn39.VisibleIndex = 13
        '
        'GridColumn42
        '
        Me.GridColumn42.Caption = "Fiş Tipi"
        Me.GridColumn42.FieldName = "CARFTKOD"
        Me.GridColumn42.Name = "GridColumn42"
        Me.GridColumn42.Visible = True
        Me.GridColumn42.VisibleIndex = 2
        '
        'GridColumn43
        '
        Me.GridColumn43.Caption = "Ekleyen"
        Me.GridColumn43.ColumnEdit = Me.secKullanici
        Me.GridColumn43.FieldName = "EKLEYEN"
        Me.GridColumn43.Name = "GridColumn43"
        Me.GridColumn43.Visible = True
        Me.GridColumn43.VisibleIndex = 27
        '
        'GridColumn49
        '
        Me.GridColumn49.Caption = "Ekleme Tarihi"
        Me.GridColumn49.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn49.FieldName = "EKLEMETARIHI"
        Me.GridColumn49.GroupFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn49.Name = "GridColumn49"
        Me.GridColumn49.Visible = True
        Me.GridColumn49.VisibleIndex = 28
        '
        'GridColumn62
        '
        Me.GridColumn62.Caption = "Güncelleyen"
        Me.GridColumn62.ColumnEdit = Me.secKullanici
        Me.GridColumn62.FieldName = "GUNCELLEYEN"
        Me.GridColumn62.Name = "GridColumn62"
        Me.GridColumn62.Visible = True
        Me.GridColumn62.VisibleIndex = 29
        '
        'GridColumn63
        '
        Me.GridColumn63.Caption = "Güncelleme Tarihi"
        Me.GridColumn63.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn63.FieldName = "GUNCELLEMETARIHI"
        Me.GridColumn63.GroupFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn63.Name = "GridColumn63"
        Me.GridColumn63.Visible = True
        Me.GridColumn63.VisibleIndex = 30
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.gridControl2)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1472, 407)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Kalem Bilgileri"
        '
        'gridControl2
        '
        Me.gridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridControl2.Location = New System.Drawing.Point(2, 27)
        Me.gridControl2.MainView = Me.gridViewKalemListesi
        Me.gridControl2.Name = "gridControl2"
        Me.gridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secGCFLAGMuh, Me.secIslemTipi})
        Me.gridControl2.Size = New System.Drawing.Size(1468, 378)
        Me.gridControl2.TabIndex = 0
        Me.gridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewKalemListesi})
        '
        'gridViewKalemListesi
        '
        Me.gridViewKalemListesi.Appearance.FilterPanel.Options.UseTextOptions = True
        Me.gridViewKalemListesi.Appearance.FilterPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridViewKalemListesi.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gridViewKalemListesi.Appearance.HeaderPanel.Options.UseFont = True
        Me.gridViewKalemListesi.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gridViewKalemListesi.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridViewKalemListesi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.gridColumn40, Me.gridColumn41, Me.gridColumn44, Me.gridColumn45, Me.gridColumn46, Me.gridColumn47, Me.gridColumn48, Me.gridColumn52, Me.gridColumn53, Me.gridColumn54, Me.gridColumn55, Me.gridColumn56, Me.gridColumn57, Me.gridColumn58, Me.gridColumn59})
        Me.gridViewKalemListesi.GridControl = Me.gridControl2
        Me.gridViewKalemListesi.Name = "gridViewKalemListesi"
        Me.gridViewKalemListesi.OptionsBehavior.Editable = False
        Me.gridViewKalemListesi.OptionsView.ColumnAutoWidth = False
        Me.gridViewKalemListesi.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridViewKalemListesi.OptionsView.ShowGroupPanel = False
        Me.gridViewKalemListesi.OptionsView.ShowIndicator = False
        Me.gridViewKalemListesi.RowHeight = 25
        '
        'gridColumn40
        '
        Me.gridColumn40.Caption = "Cari Kodu"
        Me.gridColumn40.FieldName = "CARHARCARKOD"
        Me.gridColumn40.Name = "gridColumn40"
        Me.gridColumn40.Visible = True
        Me.gridColumn40.VisibleIndex = 1
        '
        'gridColumn41
        '
        Me.gridColumn41.Caption = "Cari Ünvanı"
        Me.gridColumn41.FieldName = "CARHARCARUNVAN"
        Me.gridColumn41.Name = "gridColumn41"
        Me.gridColumn41.Visible = True
        Me.gridColumn41.VisibleIndex = 2
        '
        'gridColumn44
        '
        Me.gridColumn44.Caption = "Sıra No"
        Me.gridColumn44.FieldName = "CARHARSIRANO"
        Me.gridColumn44.Name = "gridColumn44"
        Me.gridColumn44.Visible = True
        Me.gridColumn44.VisibleIndex = 0
        '
        'gridColumn45
        '
        Me.gridColumn45.Caption = "İşlem Tipi"
        Me.gridColumn45.ColumnEdit = Me.secIslemTipi
        Me.gridColumn45.FieldName = "CARHARISTIPNO"
        Me.gridColumn45.Name = "gridColumn45"
        Me.gridColumn45.Visible = True
        Me.gridColumn45.VisibleIndex = 3
        '
        'secIslemTipi
        '
        Me.secIslemTipi.AutoHeight = False
        Me.secIslemTipi.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secIslemTipi.Name = "secIslemTipi"
        Me.secIslemTipi.NullText = ""
        '
        'gridColumn46
        '
        Me.gridColumn46.Caption = "İşlem Cinsi Kodu"
        Me.gridColumn46.FieldName = "CARHARISTIPKOD"
        Me.gridColumn46.Name = "gridColumn46"
        Me.gridColumn46.OptionsColumn.ShowInCustomizationForm = False
        '
        'gridColumn47
        '
        Me.gridColumn47.Caption = "Evrak No"
        Me.gridColumn47.FieldName = "CARHAREVRAKNO"
        Me.gridColumn47.Name = "gridColumn47"
        Me.gridColumn47.Visible = True
        Me.gridColumn47.VisibleIndex = 4
        '
        'gridColumn48
        '
        Me.gridColumn48.Caption = "Açıklama"
        Me.gridColumn48.FieldName = "CARHARACIKLAMA"
        Me.gridColumn48.Name = "gridColumn48"
        Me.gridColumn48.Visible = True
        Me.gridColumn48.VisibleIndex = 5
        '
        'gridColumn52
        '
        Me.gridColumn52.Caption = "Borç/Alcak"
        Me.gridColumn52.ColumnEdit = Me.secGCFLAGMuh
        Me.gridColumn52.FieldName = "CARHARGCFLAG"
        Me.gridColumn52.Name = "gridColumn52"
        Me.gridColumn52.Visible = True
        Me.gridColumn52.VisibleIndex = 6
        '
        'secGCFLAGMuh
        '
        Me.secGCFLAGMuh.AutoHeight = False
        Me.secGCFLAGMuh.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secGCFLAGMuh.Name = "secGCFLAGMuh"
        Me.secGCFLAGMuh.NullText = ""
        '
        'gridColumn53
        '
        Me.gridColumn53.Caption = "Tutar"
        Me.gridColumn53.DisplayFormat.FormatString = "n2"
        Me.gridColumn53.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn53.FieldName = "CARHARTUTAR"
        Me.gridColumn53.GroupFormat.FormatString = "n2"
        Me.gridColumn53.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gridColumn53.Name = "gridColumn53"
        Me.gridColumn53.Visible = True
        Me.gridColumn53.VisibleIndex = 7
        '
        'gridColumn54
        '
        Me.gridColumn54.Caption = "Açıklama 1"
        Me.gridColumn54.FieldName = "CARHARACIKLAMA1"
        Me.gridColumn54.Name = "gridColumn54"
        Me.gridColumn54.Visible = True
        Me.gridColumn54.VisibleIndex = 8
        '
        'gridColumn55
        '
        Me.gridColumn55.Caption = "Açıklama 2"
        Me.gridColumn55.FieldName = "CARHARACIKLAMA2"
        Me.gridColumn55.Name = "gridColumn55"
        Me.gridColumn55.Visible = True
        Me.gridColumn55.VisibleIndex = 9
        '
        'gridColumn56
        '
        Me.gridColumn56.Caption = "Açıklama 3"
        Me.gridColumn56.FieldName = "CARHARACIKLAMA3"
        Me.gridColumn56.Name = "gridColumn56"
        Me.gridColumn56.Visible = True
        Me.gridColumn56.VisibleIndex = 10
        '
        'gridColumn57
        '
        Me.gridColumn57.Caption = "Muhasebe Hesap Kodu"
        Me.gridColumn57.FieldName = "CARHARMUHKOD"
        Me.gridColumn57.Name = "gridColumn57"
        Me.gridColumn57.Visible = True
        Me.gridColumn57.VisibleIndex = 11
        '
        'gridColumn58
        '
        Me.gridColumn58.Caption = "Masraf Merkezi"
        Me.gridColumn58.FieldName = "CARHARMASMER"
        Me.gridColumn58.Name = "gridColumn58"
        Me.gridColumn58.Visible = True
        Me.gridColumn58.VisibleIndex = 12
        '
        'gridColumn59
        '
        Me.gridColumn59.Caption = "Özel Kod"
        Me.gridColumn59.FieldName = "CARHAROZKOD"
        Me.gridColumn59.Name = "gridColumn59"
        Me.gridColumn59.Visible = True
        Me.gridColumn59.VisibleIndex = 13
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnyenile, Me.btnkapat, Me.btnyenifis, Me.btnduzenle, Me.btnFisListesiDisaVer, Me.BarButtonItem1, Me.BarSubItem1, Me.btnYeniCari, Me.BarSubItem2, Me.btnKalemListesiDisaVer, Me.btnEntegreFisDuzenle, Me.btnSeciliCariyeYeniFis})
        Me.BarManager1.MaxItemId = 13
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnduzenle, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnEntegreFisDuzenle, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnyenile, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem2, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnkapat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Yeni"
        Me.BarSubItem1.Id = 7
        Me.BarSubItem1.ImageOptions.Image = My.Resources.Resources.additem_16x16
        Me.BarSubItem1.ImageOptions.LargeImage = My.Resources.Resources.additem_32x32
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnyenifis, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeciliCariyeYeniFis), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniCari)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'btnyenifis
        '
        Me.btnyenifis.Caption = "Yeni Cari Fişi"
        Me.btnyenifis.Id = 2
        Me.btnyenifis.ImageOptions.Image = CType(resources.GetObject("btnyenifis.ImageOptions.Image"), System.Drawing.Image)
        Me.btnyenifis.ImageOptions.LargeImage = CType(resources.GetObject("btnyenifis.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnyenifis.Name = "btnyenifis"
        '
        'btnSeciliCariyeYeniFis
        '
        Me.btnSeciliCariyeYeniFis.Caption = "Seçili Cariye Yeni Fiş"
        Me.btnSeciliCariyeYeniFis.Id = 12
        Me.btnSeciliCariyeYeniFis.ImageOptions.Image = CType(resources.GetObject("btnSeciliCariyeYeniFis.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSeciliCariyeYeniFis.ImageOptions.LargeImage = CType(resources.GetObject("btnSeciliCariyeYeniFis.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSeciliCariyeYeniFis.Name = "btnSeciliCariyeYeniFis"
        '
        'btnYeniCari
        '
        Me.btnYeniCari.Caption = "Yeni Cari Kartı"
        Me.btnYeniCari.Id = 8
        Me.btnYeniCari.ImageOptions.Image = CType(resources.GetObject("btnYeniCari.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYeniCari.ImageOptions.LargeImage = CType(resources.GetObject("btnYeniCari.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYeniCari.Name = "btnYeniCari"
        '
        'btnduzenle
        '
        Me.btnduzenle.Caption = "Düzenle"
        Me.btnduzenle.Id = 3
        Me.btnduzenle.ImageOptions.Image = CType(resources.GetObject("btnduzenle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnduzenle.ImageOptions.LargeImage = CType(resources.GetObject("btnduzenle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnduzenle.Name = "btnduzenle"
        '
        'btnEntegreFisDuzenle
        '
        Me.btnEntegreFisDuzenle.Caption = "Entegre Fiş Düzenle"
        Me.btnEntegreFisDuzenle.Id = 11
        Me.btnEntegreFisDuzenle.ImageOptions.Image = CType(resources.GetObject("btnEntegreFisDuzenle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEntegreFisDuzenle.ImageOptions.LargeImage = CType(resources.GetObject("btnEntegreFisDuzenle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnEntegreFisDuzenle.Name = "btnEntegreFisDuzenle"
        '
        'btnyenile
        '
        Me.btnyenile.Caption = "Yenile"
        Me.btnyenile.Id = 0
        Me.btnyenile.ImageOptions.Image = CType(resources.GetObject("btnyenile.ImageOptions.Image"), System.Drawing.Image)
        Me.btnyenile.ImageOptions.LargeImage = CType(resources.GetObject("btnyenile.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnyenile.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.btnyenile.Name = "btnyenile"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Yazdır"
        Me.BarButtonItem1.Id = 5
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem1.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F4)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarSubItem2
        '
        Me.BarSubItem2.AllowDrawArrow = DevExpress.Utils.DefaultBoolean.[True]
        Me.BarSubItem2.Caption = "Dışa Ver"
        Me.BarSubItem2.Id = 9
        Me.BarSubItem2.ImageOptions.Image = CType(resources.GetObject("BarSubItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnFisListesiDisaVer, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKalemListesiDisaVer, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'btnFisListesiDisaVer
        '
        Me.btnFisListesiDisaVer.Caption = "Fiş Listesini Dışa Ver"
        Me.btnFisListesiDisaVer.Id = 4
        Me.btnFisListesiDisaVer.ImageOptions.Image = CType(resources.GetObject("btnFisListesiDisaVer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFisListesiDisaVer.ImageOptions.LargeImage = CType(resources.GetObject("btnFisListesiDisaVer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnFisListesiDisaVer.Name = "btnFisListesiDisaVer"
        '
        'btnKalemListesiDisaVer
        '
        Me.btnKalemListesiDisaVer.Caption = "Kalem Listesini Dışa Ver"
        Me.btnKalemListesiDisaVer.Id = 10
        Me.btnKalemListesiDisaVer.ImageOptions.Image = CType(resources.GetObject("btnKalemListesiDisaVer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKalemListesiDisaVer.ImageOptions.LargeImage = CType(resources.GetObject("btnKalemListesiDisaVer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKalemListesiDisaVer.Name = "btnKalemListesiDisaVer"
        '
        'btnkapat
        '
        Me.btnkapat.Caption = "Kapat"
        Me.btnkapat.Id = 1
        Me.btnkapat.ImageOptions.Image = CType(resources.GetObject("btnkapat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnkapat.ImageOptions.LargeImage = CType(resources.GetObject("btnkapat.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnkapat.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
        Me.btnkapat.Name = "btnkapat"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1472, 28)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 720)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1472, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 28)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 692)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1472, 28)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 692)
        '
        'FrmListCariFis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1472, 720)
        Me.Controls.Add(Me.splitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("FrmListCariFis.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "FrmListCariFis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cari Fiş Listesi"
        CType(Me.splitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.splitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.splitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.gridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewFisListesi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secmodul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secKullanici, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.gridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewKalemListesi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secIslemTipi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secGCFLAGMuh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents splitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl

#Region "Grid"

    Private WithEvents gridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents colCARFISOZKOD1 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents colCARFISOZKOD2 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents colCARFISOZKOD3 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents colCARFISACIKLAMA1 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents colCARFISACIKLAMA2 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents colCARFISACIKLAMA3 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn27 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn30 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn31 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn32 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn33 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn34 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn35 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn36 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn37 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn38 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn39 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn40 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn41 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn44 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn45 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn46 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn47 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn48 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn52 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn53 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn54 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn55 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn56 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn57 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn58 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents gridColumn59 As DevExpress.XtraGrid.Columns.GridColumn

#End Region
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnyenifis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnduzenle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnyenile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFisListesiDisaVer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnkapat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnYeniCari As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnKalemListesiDisaVer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEntegreFisDuzenle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents secmodul As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Public WithEvents gridControl1 As DevExpress.XtraGrid.GridControl
    Public WithEvents gridControl2 As DevExpress.XtraGrid.GridControl
    Public WithEvents gridViewFisListesi As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents gridViewKalemListesi As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn42 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secGCFLAGMuh As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents btnSeciliCariyeYeniFis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumn43 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secKullanici As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents GridColumn49 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn62 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn63 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secIslemTipi As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
End Class
