<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmListCarAdres
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListCarAdres))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewOncekiAdresler = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewCariAdresler = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secil = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secilce = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.seculke = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewOncekiAdresler, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCariAdresler, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secilce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seculke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(2, 39)
        Me.GridControl1.MainView = Me.GridViewOncekiAdresler
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1316, 517)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewOncekiAdresler})
        '
        'GridViewOncekiAdresler
        '
        Me.GridViewOncekiAdresler.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewOncekiAdresler.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridViewOncekiAdresler.ColumnPanelRowHeight = 35
        Me.GridViewOncekiAdresler.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7})
        Me.GridViewOncekiAdresler.GridControl = Me.GridControl1
        Me.GridViewOncekiAdresler.Name = "GridViewOncekiAdresler"
        Me.GridViewOncekiAdresler.OptionsBehavior.Editable = False
        Me.GridViewOncekiAdresler.OptionsView.ColumnAutoWidth = False
        Me.GridViewOncekiAdresler.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewOncekiAdresler.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewOncekiAdresler.OptionsView.ShowAutoFilterRow = True
        Me.GridViewOncekiAdresler.OptionsView.ShowFooter = True
        Me.GridViewOncekiAdresler.OptionsView.ShowGroupPanel = False
        Me.GridViewOncekiAdresler.OptionsView.ShowIndicator = False
        Me.GridViewOncekiAdresler.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewOncekiAdresler.RowHeight = 25
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Adres 1"
        Me.GridColumn1.FieldName = "SIPFISADRES1"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "SIPFISADRES1", "{0}")})
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 215
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Adres 2"
        Me.GridColumn2.FieldName = "SIPFISADRES2"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 2
        Me.GridColumn2.Width = 270
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Adres 3"
        Me.GridColumn3.FieldName = "SIPFISADRES3"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 3
        Me.GridColumn3.Width = 283
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "İl"
        Me.GridColumn4.FieldName = "SIPFISIL"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 5
        Me.GridColumn4.Width = 116
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "İlçe"
        Me.GridColumn5.FieldName = "SIPFISILCE"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 6
        Me.GridColumn5.Width = 124
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Ülke"
        Me.GridColumn6.FieldName = "SIPFISULKE"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        Me.GridColumn6.Width = 114
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Modül"
        Me.GridColumn7.FieldName = "MODUL"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.GridControl1)
        Me.GroupControl1.Controls.Add(Me.RadioGroup1)
        ButtonImageOptions1.Image = CType(resources.GetObject("ButtonImageOptions1.Image"), System.Drawing.Image)
        Me.GroupControl1.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Dışa Ver", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.GroupControl1.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        Me.GroupControl1.Size = New System.Drawing.Size(1320, 558)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Liste"
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadioGroup1.Location = New System.Drawing.Point(2, 2)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.RadioGroup1.Size = New System.Drawing.Size(1316, 37)
        Me.RadioGroup1.TabIndex = 1
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.MainView = Me.GridViewCariAdresler
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.seculke, Me.secil, Me.secilce})
        Me.GridControl2.Size = New System.Drawing.Size(1320, 558)
        Me.GridControl2.TabIndex = 201
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCariAdresler})
        '
        'GridViewCariAdresler
        '
        Me.GridViewCariAdresler.Appearance.HeaderPanel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCariAdresler.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewCariAdresler.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewCariAdresler.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridViewCariAdresler.Appearance.HeaderPanel.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.GridViewCariAdresler.Appearance.OddRow.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GridViewCariAdresler.Appearance.OddRow.BackColor2 = System.Drawing.Color.MistyRose
        Me.GridViewCariAdresler.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCariAdresler.ColumnPanelRowHeight = 35
        Me.GridViewCariAdresler.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23, Me.GridColumn24, Me.GridColumn25, Me.GridColumn26, Me.GridColumn27, Me.GridColumn28, Me.GridColumn29})
        Me.GridViewCariAdresler.GridControl = Me.GridControl2
        Me.GridViewCariAdresler.Name = "GridViewCariAdresler"
        Me.GridViewCariAdresler.OptionsBehavior.Editable = False
        Me.GridViewCariAdresler.OptionsCustomization.AllowFilter = False
        Me.GridViewCariAdresler.OptionsCustomization.AllowSort = False
        Me.GridViewCariAdresler.OptionsMenu.EnableColumnMenu = False
        Me.GridViewCariAdresler.OptionsMenu.EnableFooterMenu = False
        Me.GridViewCariAdresler.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridViewCariAdresler.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewCariAdresler.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridViewCariAdresler.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridViewCariAdresler.OptionsView.ColumnAutoWidth = False
        Me.GridViewCariAdresler.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCariAdresler.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCariAdresler.OptionsView.ShowFooter = True
        Me.GridViewCariAdresler.OptionsView.ShowGroupPanel = False
        Me.GridViewCariAdresler.OptionsView.ShowIndicator = False
        Me.GridViewCariAdresler.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewCariAdresler.RowHeight = 25
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Başlık"
        Me.GridColumn8.FieldName = "BASKOD"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "BASKOD", "{0}")})
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 0
        Me.GridColumn8.Width = 89
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "TİPİ"
        Me.GridColumn9.FieldName = "ADRTIP"
        Me.GridColumn9.Name = "GridColumn9"
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Yetkili"
        Me.GridColumn10.FieldName = "ADRYETKILI"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 1
        Me.GridColumn10.Width = 105
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Adres 1"
        Me.GridColumn11.FieldName = "ADRADRES1"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 2
        Me.GridColumn11.Width = 133
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Adres 2"
        Me.GridColumn12.FieldName = "ADRADRES2"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 3
        Me.GridColumn12.Width = 109
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Adres 3"
        Me.GridColumn13.FieldName = "ADRADRES3"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 4
        Me.GridColumn13.Width = 139
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Posta Kodu"
        Me.GridColumn14.FieldName = "ADRPOSTAKOD"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 5
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Ülke"
        Me.GridColumn15.FieldName = "ADRULKE"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 6
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "İl"
        Me.GridColumn16.ColumnEdit = Me.secil
        Me.GridColumn16.FieldName = "ADRIL"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 7
        '
        'secil
        '
        Me.secil.AutoHeight = False
        Me.secil.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Back), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject4, SerializableAppearanceObject3, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.secil.Name = "secil"
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "İlçe"
        Me.GridColumn17.ColumnEdit = Me.secilce
        Me.GridColumn17.FieldName = "ADRILCE"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 8
        '
        'secilce
        '
        Me.secilce.AutoHeight = False
        Me.secilce.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Back), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject8, SerializableAppearanceObject7, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.secilce.Name = "secilce"
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Telefon 1"
        Me.GridColumn18.FieldName = "ADRTEL1"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 9
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Telefon 2"
        Me.GridColumn19.FieldName = "ADRTEL2"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 10
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Telefon 3"
        Me.GridColumn20.FieldName = "ADRTEL3"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 11
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "Fax 1"
        Me.GridColumn21.FieldName = "ADRFAX1"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 12
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Fax 2"
        Me.GridColumn22.FieldName = "ADRFAX2"
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 13
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "Fax 3"
        Me.GridColumn23.FieldName = "ADRFAX3"
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 14
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "E-Mail 1"
        Me.GridColumn24.FieldName = "ADREMAIL1"
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 15
        '
        'GridColumn25
        '
        Me.GridColumn25.Caption = "E-Mail 2"
        Me.GridColumn25.FieldName = "ADREMAIL2"
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.Visible = True
        Me.GridColumn25.VisibleIndex = 16
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "E-Mail 3"
        Me.GridColumn26.FieldName = "ADREMAIL3"
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 17
        '
        'GridColumn27
        '
        Me.GridColumn27.Caption = "Web 1"
        Me.GridColumn27.FieldName = "ADRURL1"
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 18
        '
        'GridColumn28
        '
        Me.GridColumn28.Caption = "Web 2"
        Me.GridColumn28.FieldName = "ADRURL2"
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.Visible = True
        Me.GridColumn28.VisibleIndex = 19
        '
        'GridColumn29
        '
        Me.GridColumn29.Caption = "Web 3"
        Me.GridColumn29.FieldName = "ADRURL3"
        Me.GridColumn29.Name = "GridColumn29"
        Me.GridColumn29.Visible = True
        Me.GridColumn29.VisibleIndex = 20
        '
        'seculke
        '
        Me.seculke.AutoHeight = False
        Me.seculke.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Back), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject12, SerializableAppearanceObject11, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.seculke.Name = "seculke"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.HeaderAutoFill = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl1.HeaderButtons = DevExpress.XtraTab.TabButtons.Default
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.PaintStyleName = "PropertyView"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.ShowHeaderFocus = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl1.Size = New System.Drawing.Size(1322, 579)
        Me.XtraTabControl1.TabIndex = 202
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(1320, 558)
        Me.XtraTabPage1.Text = "Önceki Adresler"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GridControl2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(1320, 558)
        Me.XtraTabPage2.Text = "Cari Adres Bilgileri"
        '
        'FrmListCarAdres
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1322, 579)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.IconOptions.Image = CType(resources.GetObject("FrmListCarAdres.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "FrmListCarAdres"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cari Adres Listesi"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewOncekiAdresler, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCariAdresler, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secilce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seculke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewOncekiAdresler As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCariAdresler As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secil As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secilce As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn27 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents seculke As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
End Class
