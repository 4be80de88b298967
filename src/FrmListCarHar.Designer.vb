<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListCarHar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListCarHar))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.btnYeniCariFisi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeciliCariyeYeniFis = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYeniCariKarti = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEntegreFisDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYenile = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewCarFisKalemListesi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secGCFLAGMuh = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secKaynak = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCarFisKalemListesi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secGCFLAGMuh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secKaynak, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDuzenle, Me.btnDisaVer, Me.btnKapat, Me.BarSubItem1, Me.btnYeniCariFisi, Me.btnYeniCariKarti, Me.btnEntegreFisDuzenle, Me.btnYenile, Me.btnSeciliCariyeYeniFis})
        Me.BarManager1.MainMenu = Me.Bar3
        Me.BarManager1.MaxItemId = 13
        '
        'Bar3
        '
        Me.Bar3.BarName = "Main menu"
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDuzenle, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnEntegreFisDuzenle, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYenile, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDisaVer, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKapat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar3.OptionsBar.DrawBorder = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.RotateWhenVertical = False
        Me.Bar3.Text = "Main menu"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.AllowDrawArrow = DevExpress.Utils.DefaultBoolean.[True]
        Me.BarSubItem1.Caption = "Yeni"
        Me.BarSubItem1.Id = 6
        Me.BarSubItem1.ImageOptions.Image = CType(resources.GetObject("BarSubItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniCariFisi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeciliCariyeYeniFis), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniCariKarti)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'btnYeniCariFisi
        '
        Me.btnYeniCariFisi.Caption = "Yeni Cari Fişi"
        Me.btnYeniCariFisi.Id = 7
        Me.btnYeniCariFisi.ImageOptions.Image = CType(resources.GetObject("btnYeniCariFisi.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYeniCariFisi.ImageOptions.LargeImage = CType(resources.GetObject("btnYeniCariFisi.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYeniCariFisi.Name = "btnYeniCariFisi"
        '
        'btnSeciliCariyeYeniFis
        '
        Me.btnSeciliCariyeYeniFis.Caption = "Seçili Cariye Yeni Fiş"
        Me.btnSeciliCariyeYeniFis.Id = 12
        Me.btnSeciliCariyeYeniFis.ImageOptions.Image = CType(resources.GetObject("btnSeciliCariyeYeniFis.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSeciliCariyeYeniFis.ImageOptions.LargeImage = CType(resources.GetObject("btnSeciliCariyeYeniFis.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSeciliCariyeYeniFis.Name = "btnSeciliCariyeYeniFis"
        '
        'btnYeniCariKarti
        '
        Me.btnYeniCariKarti.Caption = "Yeni Cari Kartı"
        Me.btnYeniCariKarti.Id = 8
        Me.btnYeniCariKarti.ImageOptions.Image = CType(resources.GetObject("btnYeniCariKarti.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYeniCariKarti.ImageOptions.LargeImage = CType(resources.GetObject("btnYeniCariKarti.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYeniCariKarti.Name = "btnYeniCariKarti"
        '
        'btnDuzenle
        '
        Me.btnDuzenle.Caption = "Düzenle"
        Me.btnDuzenle.Id = 1
        Me.btnDuzenle.ImageOptions.Image = CType(resources.GetObject("btnDuzenle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDuzenle.ImageOptions.LargeImage = CType(resources.GetObject("btnDuzenle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDuzenle.Name = "btnDuzenle"
        '
        'btnEntegreFisDuzenle
        '
        Me.btnEntegreFisDuzenle.Caption = "Entegre Fiş Düzenle"
        Me.btnEntegreFisDuzenle.Id = 9
        Me.btnEntegreFisDuzenle.ImageOptions.Image = CType(resources.GetObject("btnEntegreFisDuzenle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEntegreFisDuzenle.ImageOptions.LargeImage = CType(resources.GetObject("btnEntegreFisDuzenle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnEntegreFisDuzenle.Name = "btnEntegreFisDuzenle"
        '
        'btnYenile
        '
        Me.btnYenile.Caption = "Yenile"
        Me.btnYenile.Id = 10
        Me.btnYenile.ImageOptions.Image = CType(resources.GetObject("btnYenile.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYenile.ImageOptions.LargeImage = CType(resources.GetObject("btnYenile.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYenile.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.btnYenile.Name = "btnYenile"
        '
        'btnDisaVer
        '
        Me.btnDisaVer.Caption = "Dışa Ver"
        Me.btnDisaVer.Id = 3
        Me.btnDisaVer.ImageOptions.Image = CType(resources.GetObject("btnDisaVer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDisaVer.ImageOptions.LargeImage = CType(resources.GetObject("btnDisaVer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDisaVer.Name = "btnDisaVer"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.Id = 4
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
        Me.barDockControlTop.Size = New System.Drawing.Size(1386, 28)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 690)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1386, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 28)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 662)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1386, 28)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 662)
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.GridControl1)
        ButtonImageOptions1.Image = CType(resources.GetObject("ButtonImageOptions1.Image"), System.Drawing.Image)
        Me.GroupControl2.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Dışa Ver", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.GroupControl2.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.GroupStyle = DevExpress.Utils.GroupStyle.Card
        Me.GroupControl2.Location = New System.Drawing.Point(0, 28)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.ShowCaption = False
        Me.GroupControl2.Size = New System.Drawing.Size(1386, 662)
        Me.GroupControl2.TabIndex = 6
        Me.GroupControl2.Text = "Liste"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(2, 2)
        Me.GridControl1.MainView = Me.GridViewCarFisKalemListesi
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secKaynak, Me.secGCFLAGMuh, Me.RepositoryItemCheckEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(1382, 658)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCarFisKalemListesi})
        '
        'GridViewCarFisKalemListesi
        '
        Me.GridViewCarFisKalemListesi.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridViewCarFisKalemListesi.Appearance.HeaderPanel.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Critical
        Me.GridViewCarFisKalemListesi.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewCarFisKalemListesi.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCarFisKalemListesi.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewCarFisKalemListesi.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridViewCarFisKalemListesi.ColumnPanelRowHeight = 35
        Me.GridViewCarFisKalemListesi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn25, Me.GridColumn1, Me.GridColumn10, Me.GridColumn31, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn18, Me.GridColumn5, Me.GridColumn6, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23, Me.GridColumn24, Me.GridColumn26, Me.GridColumn27})
        Me.GridViewCarFisKalemListesi.GridControl = Me.GridControl1
        Me.GridViewCarFisKalemListesi.IndicatorWidth = 40
        Me.GridViewCarFisKalemListesi.Name = "GridViewCarFisKalemListesi"
        Me.GridViewCarFisKalemListesi.OptionsBehavior.Editable = False
        Me.GridViewCarFisKalemListesi.OptionsView.ColumnAutoWidth = False
        Me.GridViewCarFisKalemListesi.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewCarFisKalemListesi.OptionsView.ShowAutoFilterRow = True
        Me.GridViewCarFisKalemListesi.OptionsView.ShowFooter = True
        Me.GridViewCarFisKalemListesi.OptionsView.ShowGroupPanel = False
        '
        'GridColumn25
        '
        Me.GridColumn25.Caption = "Sıra No"
        Me.GridColumn25.FieldName = "CARHARSIRANO"
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.Visible = True
        Me.GridColumn25.VisibleIndex = 18
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Cari Hareket Tarihi"
        Me.GridColumn1.FieldName = "CARHARTAR"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.ShowUnboundExpressionMenu = True
        Me.GridColumn1.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "STKKOD", "{0}")})
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 86
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Cari Kodu"
        Me.GridColumn10.FieldName = "CARHARCARKOD"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 7
        '
        'GridColumn31
        '
        Me.GridColumn31.Caption = "Cari Ünvan"
        Me.GridColumn31.FieldName = "CARHARCARUNVAN"
        Me.GridColumn31.Name = "GridColumn31"
        Me.GridColumn31.Visible = True
        Me.GridColumn31.VisibleIndex = 8
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Hareket Referans No"
        Me.GridColumn2.FieldName = "CARHARREFNO"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Hareket Tipi"
        Me.GridColumn3.FieldName = "CARHARTIPI2"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Borç / Alcak"
        Me.GridColumn4.ColumnEdit = Me.secGCFLAGMuh
        Me.GridColumn4.FieldName = "CARHARGCFLAG"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        '
        'secGCFLAGMuh
        '
        Me.secGCFLAGMuh.AutoHeight = False
        Me.secGCFLAGMuh.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secGCFLAGMuh.Name = "secGCFLAGMuh"
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Özel Fiş"
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.GridColumn7.FieldName = "CARFISOZELFISBIT"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 4
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox2
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "İade"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.GridColumn8.FieldName = "CARHARIADEFLAG2"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 5
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Kaynak"
        Me.GridColumn9.ColumnEdit = Me.secKaynak
        Me.GridColumn9.FieldName = "CARHARKAYNAK"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 6
        '
        'secKaynak
        '
        Me.secKaynak.AutoHeight = False
        Me.secKaynak.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secKaynak.Name = "secKaynak"
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Açıklama 1"
        Me.GridColumn18.FieldName = "CARHARACIKLAMA1"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 19
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Açıklama 2"
        Me.GridColumn5.FieldName = "CARHARACIKLAMA2"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 20
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Açıklama 3"
        Me.GridColumn6.FieldName = "CARHARACIKLAMA3"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 21
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "İşlem Cinsi No"
        Me.GridColumn11.FieldName = "CARHARISTIPNO"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 22
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "İşlem Cinsi Kodu"
        Me.GridColumn12.FieldName = "CARHARISTIPKOD"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 23
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Evrak No"
        Me.GridColumn13.FieldName = "CARHAREVRAKNO"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 24
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Muhasebe Hesap Kodu"
        Me.GridColumn14.FieldName = "CARHARMUHKOD"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 25
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Masraf Merkezi"
        Me.GridColumn15.FieldName = "CARHARMASMER"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 26
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Özel Kod"
        Me.GridColumn16.FieldName = "CARHAROZKOD"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 27
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Döviz Kodu"
        Me.GridColumn17.FieldName = "CARHARDOVKOD"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 11
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Döviz Kuru"
        Me.GridColumn19.DisplayFormat.FormatString = "n5"
        Me.GridColumn19.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn19.FieldName = "CARHARDOVKUR"
        Me.GridColumn19.GroupFormat.FormatString = "n5"
        Me.GridColumn19.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 12
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Döviz Türü"
        Me.GridColumn20.FieldName = "CARHARDOVTUR"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 13
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "Döviz Tutarı"
        Me.GridColumn21.DisplayFormat.FormatString = "n5"
        Me.GridColumn21.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn21.FieldName = "CARHARDOVTUTAR"
        Me.GridColumn21.GroupFormat.FormatString = "n5"
        Me.GridColumn21.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 14
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Tutar"
        Me.GridColumn22.DisplayFormat.FormatString = "n2"
        Me.GridColumn22.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn22.FieldName = "CARHARTUTAR"
        Me.GridColumn22.GroupFormat.FormatString = "n2"
        Me.GridColumn22.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 9
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "KDV Tutarı"
        Me.GridColumn23.DisplayFormat.FormatString = "n2"
        Me.GridColumn23.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn23.FieldName = "CARHARKDVTUTAR"
        Me.GridColumn23.GroupFormat.FormatString = "n2"
        Me.GridColumn23.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 10
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "Ödenen Tutar"
        Me.GridColumn24.DisplayFormat.FormatString = "n2"
        Me.GridColumn24.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn24.FieldName = "CARHARODENEN"
        Me.GridColumn24.GroupFormat.FormatString = "n2"
        Me.GridColumn24.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 15
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "Kalan Tutar"
        Me.GridColumn26.DisplayFormat.FormatString = "n2"
        Me.GridColumn26.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn26.FieldName = "CARHARKALAN"
        Me.GridColumn26.GroupFormat.FormatString = "n2"
        Me.GridColumn26.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 16
        '
        'GridColumn27
        '
        Me.GridColumn27.Caption = "Vade Tarihi"
        Me.GridColumn27.DisplayFormat.FormatString = "d"
        Me.GridColumn27.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn27.FieldName = "CARHARVADETAR"
        Me.GridColumn27.GroupFormat.FormatString = "d"
        Me.GridColumn27.GroupFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 17
        '
        'FrmListCarHar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1386, 690)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Image = CType(resources.GetObject("FrmListCarHar.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "FrmListCarHar"
        Me.Text = "Cari Fiş Kalem Listesi"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCarFisKalemListesi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secGCFLAGMuh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secKaynak, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnDuzenle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDisaVer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnKapat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCarFisKalemListesi As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secGCFLAGMuh As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secKaynak As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn31 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnYeniCariFisi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYeniCariKarti As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEntegreFisDuzenle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYenile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSeciliCariyeYeniFis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn27 As DevExpress.XtraGrid.Columns.GridColumn
End Class
