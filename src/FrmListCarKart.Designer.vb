<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListCarKart
    Inherits DevExpress.XtraEditors.XtraForm

    'FORM overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListCarKart))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.txtAra = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewCariListesi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARACIK1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARACIK2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARACIK3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARACIK4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARACIK5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARBORCTOP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARALACAKTOP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARBAKIYE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEKLEYEN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secKullanici = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colGUNCELLEYEN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEKLEMETARIHI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGUNCELLEMETARIHI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.btnYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHesapEkstresi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYeniAktivite = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYenile = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtAra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCariListesi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secKullanici, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.txtAra)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.GroupStyle = DevExpress.Utils.GroupStyle.Card
        Me.GroupControl1.Location = New System.Drawing.Point(0, 28)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1498, 54)
        Me.GroupControl1.TabIndex = 99
        Me.GroupControl1.Text = "Filtre"
        '
        'txtAra
        '
        Me.txtAra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAra.Location = New System.Drawing.Point(0, 26)
        Me.txtAra.Name = "txtAra"
        Me.txtAra.Properties.AutoHeight = False
        Me.txtAra.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtAra.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.txtAra.Size = New System.Drawing.Size(1498, 28)
        Me.txtAra.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.GridControl1)
        Me.GroupControl2.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.GroupStyle = DevExpress.Utils.GroupStyle.Card
        Me.GroupControl2.Location = New System.Drawing.Point(0, 82)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1498, 536)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Liste"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 26)
        Me.GridControl1.MainView = Me.GridViewCariListesi
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secKullanici})
        Me.GridControl1.Size = New System.Drawing.Size(1498, 510)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCariListesi})
        '
        'GridViewCariListesi
        '
        Me.GridViewCariListesi.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridViewCariListesi.Appearance.HeaderPanel.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Critical
        Me.GridViewCariListesi.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewCariListesi.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCariListesi.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewCariListesi.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridViewCariListesi.ColumnPanelRowHeight = 35
        Me.GridViewCariListesi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn16, Me.colCAROZKOD1, Me.colCAROZKOD2, Me.colCAROZKOD3, Me.colCAROZKOD4, Me.colCAROZKOD5, Me.GridColumn10, Me.colCARACIK1, Me.colCARACIK2, Me.colCARACIK3, Me.colCARACIK4, Me.colCARACIK5, Me.colCARBORCTOP, Me.colCARALACAKTOP, Me.colCARBAKIYE, Me.GridColumn20, Me.colEKLEYEN, Me.colGUNCELLEYEN, Me.colEKLEMETARIHI, Me.colGUNCELLEMETARIHI, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15})
        Me.GridViewCariListesi.GridControl = Me.GridControl1
        Me.GridViewCariListesi.IndicatorWidth = 60
        Me.GridViewCariListesi.Name = "GridViewCariListesi"
        Me.GridViewCariListesi.OptionsBehavior.Editable = False
        Me.GridViewCariListesi.OptionsView.ColumnAutoWidth = False
        Me.GridViewCariListesi.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewCariListesi.OptionsView.ShowFooter = True
        Me.GridViewCariListesi.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Cari Kod"
        Me.GridColumn1.FieldName = "CARKOD"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.ShowUnboundExpressionMenu = True
        Me.GridColumn1.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "CARKOD", "{0}")})
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 86
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Cari Ünvan"
        Me.GridColumn2.FieldName = "CARUNVAN"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Cari Ünvan 2"
        Me.GridColumn3.FieldName = "CARUNVAN2"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Cari Ünvan 3"
        Me.GridColumn4.FieldName = "CARUNVAN3"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Yetkili Kişi"
        Me.GridColumn16.FieldName = "CARYETKILI"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 4
        '
        'colCAROZKOD1
        '
        Me.colCAROZKOD1.Caption = "Özel Kod 1"
        Me.colCAROZKOD1.FieldName = "CAROZKOD1"
        Me.colCAROZKOD1.Name = "colCAROZKOD1"
        Me.colCAROZKOD1.Visible = True
        Me.colCAROZKOD1.VisibleIndex = 5
        '
        'colCAROZKOD2
        '
        Me.colCAROZKOD2.Caption = "Özel Kod 2"
        Me.colCAROZKOD2.FieldName = "CAROZKOD2"
        Me.colCAROZKOD2.Name = "colCAROZKOD2"
        Me.colCAROZKOD2.Visible = True
        Me.colCAROZKOD2.VisibleIndex = 6
        '
        'colCAROZKOD3
        '
        Me.colCAROZKOD3.Caption = "Özel Kod 3"
        Me.colCAROZKOD3.FieldName = "CAROZKOD3"
        Me.colCAROZKOD3.Name = "colCAROZKOD3"
        Me.colCAROZKOD3.Visible = True
        Me.colCAROZKOD3.VisibleIndex = 7
        '
        'colCAROZKOD4
        '
        Me.colCAROZKOD4.Caption = "Özel Kod 4"
        Me.colCAROZKOD4.FieldName = "CAROZKOD4"
        Me.colCAROZKOD4.Name = "colCAROZKOD4"
        Me.colCAROZKOD4.Visible = True
        Me.colCAROZKOD4.VisibleIndex = 8
        '
        'colCAROZKOD5
        '
        Me.colCAROZKOD5.Caption = "Özel Kod 5"
        Me.colCAROZKOD5.FieldName = "CAROZKOD5"
        Me.colCAROZKOD5.Name = "colCAROZKOD5"
        Me.colCAROZKOD5.Visible = True
        Me.colCAROZKOD5.VisibleIndex = 9
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Döviz Kod 1"
        Me.GridColumn10.FieldName = "CARDOVKOD1"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 10
        '
        'colCARACIK1
        '
        Me.colCARACIK1.Caption = "Açıklama 1"
        Me.colCARACIK1.FieldName = "CARACIK1"
        Me.colCARACIK1.Name = "colCARACIK1"
        Me.colCARACIK1.Visible = True
        Me.colCARACIK1.VisibleIndex = 11
        '
        'colCARACIK2
        '
        Me.colCARACIK2.Caption = "Açıklama 2"
        Me.colCARACIK2.FieldName = "CARACIK2"
        Me.colCARACIK2.Name = "colCARACIK2"
        Me.colCARACIK2.Visible = True
        Me.colCARACIK2.VisibleIndex = 12
        '
        'colCARACIK3
        '
        Me.colCARACIK3.Caption = "Açıklama 3"
        Me.colCARACIK3.FieldName = "CARACIK3"
        Me.colCARACIK3.Name = "colCARACIK3"
        Me.colCARACIK3.Visible = True
        Me.colCARACIK3.VisibleIndex = 13
        '
        'colCARACIK4
        '
        Me.colCARACIK4.Caption = "Açıklama 4"
        Me.colCARACIK4.FieldName = "CARACIK4"
        Me.colCARACIK4.Name = "colCARACIK4"
        Me.colCARACIK4.Visible = True
        Me.colCARACIK4.VisibleIndex = 14
        '
        'colCARACIK5
        '
        Me.colCARACIK5.Caption = "Açıklama 5"
        Me.colCARACIK5.FieldName = "CARACIK5"
        Me.colCARACIK5.Name = "colCARACIK5"
        Me.colCARACIK5.Visible = True
        Me.colCARACIK5.VisibleIndex = 15
        '
        'colCARBORCTOP
        '
        Me.colCARBORCTOP.Caption = "Cari Borç Toplamı"
        Me.colCARBORCTOP.DisplayFormat.FormatString = "n3"
        Me.colCARBORCTOP.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCARBORCTOP.FieldName = "CARBORCTOP"
        Me.colCARBORCTOP.Name = "colCARBORCTOP"
        Me.colCARBORCTOP.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "CARBORCTOP", "{0:n3}")})
        Me.colCARBORCTOP.Visible = True
        Me.colCARBORCTOP.VisibleIndex = 16
        '
        'colCARALACAKTOP
        '
        Me.colCARALACAKTOP.Caption = "Cari Alacak Toplam"
        Me.colCARALACAKTOP.DisplayFormat.FormatString = "n3"
        Me.colCARALACAKTOP.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCARALACAKTOP.FieldName = "CARALACAKTOP"
        Me.colCARALACAKTOP.Name = "colCARALACAKTOP"
        Me.colCARALACAKTOP.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "CARALACAKTOP", "{0:n3}")})
        Me.colCARALACAKTOP.Visible = True
        Me.colCARALACAKTOP.VisibleIndex = 17
        '
        'colCARBAKIYE
        '
        Me.colCARBAKIYE.Caption = "Cari Bakiye"
        Me.colCARBAKIYE.DisplayFormat.FormatString = "n3"
        Me.colCARBAKIYE.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCARBAKIYE.FieldName = "CARBAKIYE"
        Me.colCARBAKIYE.Name = "colCARBAKIYE"
        Me.colCARBAKIYE.Visible = True
        Me.colCARBAKIYE.VisibleIndex = 18
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Özel Kart No"
        Me.GridColumn20.FieldName = "CAROZELKARTNO"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 19
        '
        'colEKLEYEN
        '
        Me.colEKLEYEN.Caption = "Ekleyen"
        Me.colEKLEYEN.ColumnEdit = Me.secKullanici
        Me.colEKLEYEN.FieldName = "EKLEYEN"
        Me.colEKLEYEN.Name = "colEKLEYEN"
        Me.colEKLEYEN.Visible = True
        Me.colEKLEYEN.VisibleIndex = 20
        Me.colEKLEYEN.Width = 94
        '
        'secKullanici
        '
        Me.secKullanici.AutoHeight = False
        Me.secKullanici.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secKullanici.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("KULKOD", "Kullanıcı Kodu"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("KULADI", "Kullanıcı Adı")})
        Me.secKullanici.Name = "secKullanici"
        Me.secKullanici.NullText = ""
        '
        'colGUNCELLEYEN
        '
        Me.colGUNCELLEYEN.Caption = "Güncelleyen"
        Me.colGUNCELLEYEN.ColumnEdit = Me.secKullanici
        Me.colGUNCELLEYEN.FieldName = "GUNCELLEYEN"
        Me.colGUNCELLEYEN.Name = "colGUNCELLEYEN"
        Me.colGUNCELLEYEN.Visible = True
        Me.colGUNCELLEYEN.VisibleIndex = 21
        Me.colGUNCELLEYEN.Width = 95
        '
        'colEKLEMETARIHI
        '
        Me.colEKLEMETARIHI.Caption = "Ekleme Tarihi"
        Me.colEKLEMETARIHI.FieldName = "EKLEMETARIHI"
        Me.colEKLEMETARIHI.Name = "colEKLEMETARIHI"
        Me.colEKLEMETARIHI.Visible = True
        Me.colEKLEMETARIHI.VisibleIndex = 22
        '
        'colGUNCELLEMETARIHI
        '
        Me.colGUNCELLEMETARIHI.Caption = "Güncelleme Tarihi"
        Me.colGUNCELLEMETARIHI.FieldName = "GUNCELLEMETARIHI"
        Me.colGUNCELLEMETARIHI.Name = "colGUNCELLEMETARIHI"
        Me.colGUNCELLEMETARIHI.Visible = True
        Me.colGUNCELLEMETARIHI.VisibleIndex = 23
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Adres"
        Me.GridColumn5.FieldName = "ADRADRES1"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 24
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "İl"
        Me.GridColumn6.FieldName = "ADRIL"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 25
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "İlçe"
        Me.GridColumn7.FieldName = "ADRILCE"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 26
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Ülke"
        Me.GridColumn8.FieldName = "ADRULKE"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 27
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Telefon 1 "
        Me.GridColumn9.FieldName = "ADRTEL1"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 28
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Telefon 2"
        Me.GridColumn11.FieldName = "ADRTEL2"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 29
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Telefon 3"
        Me.GridColumn12.FieldName = "ADRTEL3"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 30
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "E-Mail"
        Me.GridColumn13.FieldName = "ADREMAIL1"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 31
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Bölge Kodu"
        Me.GridColumn14.FieldName = "CARBOLGEKODU"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 32
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Sektör Kodu"
        Me.GridColumn15.FieldName = "CARSEKTORKODU"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 33
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnYeni, Me.btnDuzenle, Me.btnYenile, Me.btnKapat, Me.btnDisaVer, Me.btnHesapEkstresi, Me.btnYeniAktivite})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 8
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.FloatLocation = New System.Drawing.Point(108, 116)
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYeni, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDuzenle, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYenile, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDisaVer, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHesapEkstresi, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYeniAktivite, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKapat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawBorder = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'btnYeni
        '
        Me.btnYeni.Caption = "Yeni"
        Me.btnYeni.Id = 0
        Me.btnYeni.ImageOptions.Image = CType(resources.GetObject("btnYeni.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYeni.ImageOptions.LargeImage = CType(resources.GetObject("btnYeni.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYeni.Name = "btnYeni"
        '
        'btnDuzenle
        '
        Me.btnDuzenle.Caption = "Düzenle"
        Me.btnDuzenle.Id = 1
        Me.btnDuzenle.ImageOptions.Image = CType(resources.GetObject("btnDuzenle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDuzenle.ImageOptions.LargeImage = CType(resources.GetObject("btnDuzenle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDuzenle.Name = "btnDuzenle"
        '
        'btnHesapEkstresi
        '
        Me.btnHesapEkstresi.Caption = "Hesap Ekstresi"
        Me.btnHesapEkstresi.Id = 6
        Me.btnHesapEkstresi.ImageOptions.Image = Global.DortaNex.My.Resources.Resources.boreport2_16x163
        Me.btnHesapEkstresi.ImageOptions.LargeImage = Global.DortaNex.My.Resources.Resources.boreport2_32x32
        Me.btnHesapEkstresi.Name = "btnHesapEkstresi"
        '
        'btnYeniAktivite
        '
        Me.btnYeniAktivite.Caption = "Yeni Aktivite"
        Me.btnYeniAktivite.Id = 7
        Me.btnYeniAktivite.ImageOptions.Image = CType(resources.GetObject("btnYeniAktivite.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYeniAktivite.Name = "btnYeniAktivite"
        '
        'btnYenile
        '
        Me.btnYenile.Caption = "Yenile"
        Me.btnYenile.Id = 3
        Me.btnYenile.ImageOptions.Image = CType(resources.GetObject("btnYenile.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYenile.ImageOptions.LargeImage = CType(resources.GetObject("btnYenile.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYenile.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.btnYenile.Name = "btnYenile"
        '
        'btnDisaVer
        '
        Me.btnDisaVer.Caption = "Dışa Ver"
        Me.btnDisaVer.Id = 5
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
        Me.barDockControlTop.Size = New System.Drawing.Size(1498, 28)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 618)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1498, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 28)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 590)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1498, 28)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 590)
        '
        'FrmListCarKart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1498, 618)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Image = CType(resources.GetObject("FrmListCarKart.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "FrmListCarKart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cari Kart Listesi"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.txtAra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCariListesi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secKullanici, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARACIK1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARACIK2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARACIK3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARACIK4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARACIK5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARBORCTOP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARALACAKTOP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARBAKIYE As DevExpress.XtraGrid.Columns.GridColumn
    Public WithEvents txtAra As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents btnYeni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnDuzenle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHesapEkstresi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYeniAktivite As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYenile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnKapat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDisaVer As DevExpress.XtraBars.BarButtonItem
    Public WithEvents GridViewCariListesi As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents secKullanici As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colEKLEYEN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGUNCELLEYEN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEKLEMETARIHI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGUNCELLEMETARIHI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
End Class
