<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTopluCariKarti
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTopluCariKarti))
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewTopluCariKarti = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secim = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secCarKod = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secOzKod = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colCAROZKOD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCAROZKOD5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARACIK1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARACIK2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARACIK3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARACIK4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARACIK5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secVerDaire = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secUlke = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secIl = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secIlce = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secBirim = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.secKdvNo = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKontrolEt = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTumUrunleriGetir = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.btnSatirEkle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSatirSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOtoGenislik = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYukari = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAsagi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKopyala = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYapistir = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDisardanAl = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKolonSecimi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTemizle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSablonOlustur = New DevExpress.XtraBars.BarButtonItem()
        Me.StandaloneBarDockControl1 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTopluCariKarti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secCarKod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secOzKod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secVerDaire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secUlke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secIl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secIlce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secBirim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secKdvNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(2, 54)
        Me.GridControl1.MainView = Me.GridViewTopluCariKarti
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secBirim, Me.secOzKod, Me.secKdvNo, Me.RepositoryItemTextEdit1, Me.secCarKod, Me.secim, Me.secVerDaire, Me.secUlke, Me.secIl, Me.secIlce})
        Me.GridControl1.Size = New System.Drawing.Size(1393, 638)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.Tag = "1"
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTopluCariKarti})
        '
        'GridViewTopluCariKarti
        '
        Me.GridViewTopluCariKarti.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn4, Me.GridColumn1, Me.GridColumn2, Me.GridColumn15, Me.GridColumn29, Me.GridColumn6, Me.GridColumn5, Me.GridColumn3, Me.colCAROZKOD1, Me.colCAROZKOD2, Me.colCAROZKOD3, Me.colCAROZKOD4, Me.colCAROZKOD5, Me.colCARACIK1, Me.colCARACIK2, Me.colCARACIK3, Me.colCARACIK4, Me.colCARACIK5, Me.GridColumn20, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23, Me.GridColumn24, Me.GridColumn25, Me.GridColumn26, Me.GridColumn27, Me.GridColumn28, Me.GridColumn30, Me.GridColumn31})
        Me.GridViewTopluCariKarti.GridControl = Me.GridControl1
        Me.GridViewTopluCariKarti.Name = "GridViewTopluCariKarti"
        Me.GridViewTopluCariKarti.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridViewTopluCariKarti.ViewCaption = " Cari Bilgileri"
        Me.GridViewTopluCariKarti.ViewCaptionHeight = 60
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Değişim"
        Me.GridColumn4.ColumnEdit = Me.secim
        Me.GridColumn4.FieldName = "FLAG"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Width = 52
        '
        'secim
        '
        Me.secim.AutoHeight = False
        Me.secim.Name = "secim"
        Me.secim.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Cari Kodu"
        Me.GridColumn1.ColumnEdit = Me.secCarKod
        Me.GridColumn1.FieldName = "CARKOD"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "CARKOD", "{0}")})
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 43
        '
        'secCarKod
        '
        Me.secCarKod.AutoHeight = False
        Me.secCarKod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.secCarKod.Name = "secCarKod"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Cari Ünvanı"
        Me.GridColumn2.FieldName = "CARUNVAN"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 68
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Cari Ünvanı 2"
        Me.GridColumn15.FieldName = "CARUNVAN2"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 2
        Me.GridColumn15.Width = 68
        '
        'GridColumn29
        '
        Me.GridColumn29.Caption = "Cari Ünvanı 3"
        Me.GridColumn29.FieldName = "CARUNVAN3"
        Me.GridColumn29.Name = "GridColumn29"
        Me.GridColumn29.Visible = True
        Me.GridColumn29.VisibleIndex = 3
        Me.GridColumn29.Width = 123
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Yetkili"
        Me.GridColumn6.FieldName = "CARYETKILI"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        Me.GridColumn6.Width = 82
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Yetkili 2"
        Me.GridColumn5.FieldName = "CARYETKILI2"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 6
        Me.GridColumn5.Width = 25
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Yetkili 3"
        Me.GridColumn3.FieldName = "CARYETKILI3"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 7
        Me.GridColumn3.Width = 25
        '
        'colCAROZKOD1
        '
        Me.colCAROZKOD1.Caption = "Özel Kod 1"
        Me.colCAROZKOD1.ColumnEdit = Me.secOzKod
        Me.colCAROZKOD1.FieldName = "CAROZKOD1"
        Me.colCAROZKOD1.Name = "colCAROZKOD1"
        Me.colCAROZKOD1.Tag = "1"
        Me.colCAROZKOD1.Visible = True
        Me.colCAROZKOD1.VisibleIndex = 4
        Me.colCAROZKOD1.Width = 72
        '
        'secOzKod
        '
        Me.secOzKod.AutoHeight = False
        Me.secOzKod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.secOzKod.MaxLength = 40
        Me.secOzKod.Name = "secOzKod"
        '
        'colCAROZKOD2
        '
        Me.colCAROZKOD2.Caption = "Özel Kod 2"
        Me.colCAROZKOD2.ColumnEdit = Me.secOzKod
        Me.colCAROZKOD2.FieldName = "CAROZKOD2"
        Me.colCAROZKOD2.Name = "colCAROZKOD2"
        Me.colCAROZKOD2.Tag = "2"
        Me.colCAROZKOD2.Visible = True
        Me.colCAROZKOD2.VisibleIndex = 8
        Me.colCAROZKOD2.Width = 28
        '
        'colCAROZKOD3
        '
        Me.colCAROZKOD3.Caption = "Özel Kod 3"
        Me.colCAROZKOD3.ColumnEdit = Me.secOzKod
        Me.colCAROZKOD3.FieldName = "CAROZKOD3"
        Me.colCAROZKOD3.Name = "colCAROZKOD3"
        Me.colCAROZKOD3.Tag = "3"
        Me.colCAROZKOD3.Visible = True
        Me.colCAROZKOD3.VisibleIndex = 9
        Me.colCAROZKOD3.Width = 28
        '
        'colCAROZKOD4
        '
        Me.colCAROZKOD4.Caption = "Özel Kod 4"
        Me.colCAROZKOD4.ColumnEdit = Me.secOzKod
        Me.colCAROZKOD4.FieldName = "CAROZKOD4"
        Me.colCAROZKOD4.Name = "colCAROZKOD4"
        Me.colCAROZKOD4.Tag = "4"
        Me.colCAROZKOD4.Visible = True
        Me.colCAROZKOD4.VisibleIndex = 10
        Me.colCAROZKOD4.Width = 28
        '
        'colCAROZKOD5
        '
        Me.colCAROZKOD5.Caption = "Özel Kod 5"
        Me.colCAROZKOD5.ColumnEdit = Me.secOzKod
        Me.colCAROZKOD5.FieldName = "CAROZKOD5"
        Me.colCAROZKOD5.Name = "colCAROZKOD5"
        Me.colCAROZKOD5.Tag = "5"
        Me.colCAROZKOD5.Visible = True
        Me.colCAROZKOD5.VisibleIndex = 11
        Me.colCAROZKOD5.Width = 28
        '
        'colCARACIK1
        '
        Me.colCARACIK1.Caption = "Açıklama 1"
        Me.colCARACIK1.FieldName = "CARACIK1"
        Me.colCARACIK1.Name = "colCARACIK1"
        Me.colCARACIK1.Visible = True
        Me.colCARACIK1.VisibleIndex = 12
        Me.colCARACIK1.Width = 28
        '
        'colCARACIK2
        '
        Me.colCARACIK2.Caption = "Açıklama 2"
        Me.colCARACIK2.FieldName = "CARACIK2"
        Me.colCARACIK2.Name = "colCARACIK2"
        Me.colCARACIK2.Visible = True
        Me.colCARACIK2.VisibleIndex = 13
        Me.colCARACIK2.Width = 28
        '
        'colCARACIK3
        '
        Me.colCARACIK3.Caption = "Açıklama 3"
        Me.colCARACIK3.FieldName = "CARACIK3"
        Me.colCARACIK3.Name = "colCARACIK3"
        Me.colCARACIK3.Visible = True
        Me.colCARACIK3.VisibleIndex = 14
        Me.colCARACIK3.Width = 28
        '
        'colCARACIK4
        '
        Me.colCARACIK4.Caption = "Açıklama 4"
        Me.colCARACIK4.FieldName = "CARACIK4"
        Me.colCARACIK4.Name = "colCARACIK4"
        Me.colCARACIK4.Visible = True
        Me.colCARACIK4.VisibleIndex = 15
        Me.colCARACIK4.Width = 28
        '
        'colCARACIK5
        '
        Me.colCARACIK5.Caption = "Açıklama 5"
        Me.colCARACIK5.FieldName = "CARACIK5"
        Me.colCARACIK5.Name = "colCARACIK5"
        Me.colCARACIK5.Visible = True
        Me.colCARACIK5.VisibleIndex = 16
        Me.colCARACIK5.Width = 28
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Durum"
        Me.GridColumn20.FieldName = "CARSTATE"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.OptionsColumn.AllowEdit = False
        Me.GridColumn20.OptionsColumn.AllowFocus = False
        Me.GridColumn20.OptionsColumn.ShowInCustomizationForm = False
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Vergi Dairesi"
        Me.GridColumn7.ColumnEdit = Me.secVerDaire
        Me.GridColumn7.FieldName = "CARVERDAIRE"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 17
        Me.GridColumn7.Width = 25
        '
        'secVerDaire
        '
        Me.secVerDaire.AutoHeight = False
        Me.secVerDaire.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.secVerDaire.Name = "secVerDaire"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Vergi Numarası"
        Me.GridColumn8.FieldName = "CARVERHESNO"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 18
        Me.GridColumn8.Width = 25
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "T.C. Kimlik Numarası"
        Me.GridColumn9.FieldName = "KIMMERNISNO"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 19
        Me.GridColumn9.Width = 25
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Adres 1"
        Me.GridColumn10.FieldName = "ADRADRES1"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 20
        Me.GridColumn10.Width = 25
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Adres 2"
        Me.GridColumn11.FieldName = "ADRADRES2"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 21
        Me.GridColumn11.Width = 25
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Adres 3"
        Me.GridColumn12.FieldName = "ADRADRES3"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 22
        Me.GridColumn12.Width = 25
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Posta Kodu"
        Me.GridColumn13.FieldName = "ADRPOSTAKOD"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 23
        Me.GridColumn13.Width = 25
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Ülke"
        Me.GridColumn14.ColumnEdit = Me.secUlke
        Me.GridColumn14.FieldName = "ADRULKE"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 24
        Me.GridColumn14.Width = 25
        '
        'secUlke
        '
        Me.secUlke.AutoHeight = False
        Me.secUlke.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.secUlke.Name = "secUlke"
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "İl"
        Me.GridColumn16.ColumnEdit = Me.secIl
        Me.GridColumn16.FieldName = "ADRIL"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 25
        Me.GridColumn16.Width = 25
        '
        'secIl
        '
        Me.secIl.AutoHeight = False
        Me.secIl.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.secIl.Name = "secIl"
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "İlçe"
        Me.GridColumn17.ColumnEdit = Me.secIlce
        Me.GridColumn17.FieldName = "ADRILCE"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 26
        Me.GridColumn17.Width = 25
        '
        'secIlce
        '
        Me.secIlce.AutoHeight = False
        Me.secIlce.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.secIlce.Name = "secIlce"
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Telefon 1"
        Me.GridColumn18.FieldName = "ADRTEL1"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 27
        Me.GridColumn18.Width = 25
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Telefon 2"
        Me.GridColumn19.FieldName = "ADRTEL2"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 28
        Me.GridColumn19.Width = 25
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "Telefon 3"
        Me.GridColumn21.FieldName = "ADRTEL3"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 29
        Me.GridColumn21.Width = 25
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Fax 1"
        Me.GridColumn22.FieldName = "ADRFAX1"
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 30
        Me.GridColumn22.Width = 25
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "Fax 2"
        Me.GridColumn23.FieldName = "ADRFAX2"
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 31
        Me.GridColumn23.Width = 25
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "Fax 3"
        Me.GridColumn24.FieldName = "ADRFAX3"
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 32
        Me.GridColumn24.Width = 25
        '
        'GridColumn25
        '
        Me.GridColumn25.Caption = "E-Mail 1"
        Me.GridColumn25.FieldName = "ADREMAIL1"
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.Visible = True
        Me.GridColumn25.VisibleIndex = 33
        Me.GridColumn25.Width = 25
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "E-Mail 2"
        Me.GridColumn26.FieldName = "ADREMAIL2"
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 34
        Me.GridColumn26.Width = 25
        '
        'GridColumn27
        '
        Me.GridColumn27.Caption = "E-Mail 3"
        Me.GridColumn27.FieldName = "ADREMAIL3"
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 35
        Me.GridColumn27.Width = 25
        '
        'GridColumn28
        '
        Me.GridColumn28.Caption = "Web 1"
        Me.GridColumn28.FieldName = "ADRURL1"
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.Visible = True
        Me.GridColumn28.VisibleIndex = 36
        Me.GridColumn28.Width = 25
        '
        'GridColumn30
        '
        Me.GridColumn30.Caption = "Web 2"
        Me.GridColumn30.FieldName = "ADRURL2"
        Me.GridColumn30.Name = "GridColumn30"
        Me.GridColumn30.Visible = True
        Me.GridColumn30.VisibleIndex = 37
        Me.GridColumn30.Width = 25
        '
        'GridColumn31
        '
        Me.GridColumn31.Caption = "Web 3"
        Me.GridColumn31.FieldName = "ADRURL3"
        Me.GridColumn31.Name = "GridColumn31"
        Me.GridColumn31.Visible = True
        Me.GridColumn31.VisibleIndex = 38
        Me.GridColumn31.Width = 85
        '
        'secBirim
        '
        Me.secBirim.AutoHeight = False
        Me.secBirim.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secBirim.Name = "secBirim"
        '
        'secKdvNo
        '
        Me.secKdvNo.AutoHeight = False
        Me.secKdvNo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secKdvNo.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("KDVKISNO", "Kdv Kısım No"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("KDVKISORAN", "Kdv (%)", 20, DevExpress.Utils.FormatType.Numeric, "n2", True, DevExpress.Utils.HorzAlignment.[Default], DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[True])})
        Me.secKdvNo.Name = "secKdvNo"
        Me.secKdvNo.NullText = ""
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.DisplayFormat.FormatString = "n3"
        Me.RepositoryItemTextEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit1.EditFormat.FormatString = "n3"
        Me.RepositoryItemTextEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit1.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.RepositoryItemTextEdit1.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.RepositoryItemTextEdit1.MaskSettings.Set("mask", "n3")
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        Me.RepositoryItemTextEdit1.NullText = "0,000"
        Me.RepositoryItemTextEdit1.UseMaskAsDisplayFormat = True
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "RibbonPage2"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl1)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKaydet, Me.btnKontrolEt, Me.btnTumUrunleriGetir, Me.btnKapat, Me.btnSatirEkle, Me.btnSatirSil, Me.btnOtoGenislik, Me.btnYukari, Me.btnAsagi, Me.btnKopyala, Me.btnYapistir, Me.btnDisardanAl, Me.btnDisaVer, Me.btnKolonSecimi, Me.btnTemizle, Me.btnSablonOlustur})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 17
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKaydet, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKontrolEt, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnTumUrunleriGetir, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKapat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.Text = "Tools"
        '
        'btnKaydet
        '
        Me.btnKaydet.Caption = "Kaydet"
        Me.btnKaydet.Id = 0
        Me.btnKaydet.ImageOptions.Image = CType(resources.GetObject("btnKaydet.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKaydet.ImageOptions.LargeImage = CType(resources.GetObject("btnKaydet.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKaydet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
        Me.btnKaydet.Name = "btnKaydet"
        '
        'btnKontrolEt
        '
        Me.btnKontrolEt.Caption = "Kontrol Et"
        Me.btnKontrolEt.Id = 1
        Me.btnKontrolEt.ImageOptions.Image = CType(resources.GetObject("btnKontrolEt.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKontrolEt.ImageOptions.LargeImage = CType(resources.GetObject("btnKontrolEt.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKontrolEt.Name = "btnKontrolEt"
        '
        'btnTumUrunleriGetir
        '
        Me.btnTumUrunleriGetir.Caption = "Tüm Carileri Getir"
        Me.btnTumUrunleriGetir.Id = 2
        Me.btnTumUrunleriGetir.ImageOptions.Image = CType(resources.GetObject("btnTumUrunleriGetir.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTumUrunleriGetir.ImageOptions.LargeImage = CType(resources.GetObject("btnTumUrunleriGetir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnTumUrunleriGetir.Name = "btnTumUrunleriGetir"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.Id = 3
        Me.btnKapat.ImageOptions.Image = CType(resources.GetObject("btnKapat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKapat.ImageOptions.LargeImage = CType(resources.GetObject("btnKapat.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKapat.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
        Me.btnKapat.Name = "btnKapat"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Custom 3"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.None
        Me.Bar2.FloatLocation = New System.Drawing.Point(117, 197)
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSatirEkle, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSatirSil, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOtoGenislik, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYukari, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnAsagi, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKopyala, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYapistir, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDisardanAl, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDisaVer, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKolonSecimi, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnTemizle, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSablonOlustur, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawBorder = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.StandaloneBarDockControl = Me.StandaloneBarDockControl1
        Me.Bar2.Text = "Custom 3"
        '
        'btnSatirEkle
        '
        Me.btnSatirEkle.Caption = "Satır Ekle"
        Me.btnSatirEkle.Id = 4
        Me.btnSatirEkle.ImageOptions.Image = CType(resources.GetObject("btnSatirEkle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSatirEkle.ImageOptions.LargeImage = CType(resources.GetObject("btnSatirEkle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSatirEkle.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Space)
        Me.btnSatirEkle.Name = "btnSatirEkle"
        '
        'btnSatirSil
        '
        Me.btnSatirSil.Caption = "Satır Sil"
        Me.btnSatirSil.Id = 5
        Me.btnSatirSil.ImageOptions.Image = CType(resources.GetObject("btnSatirSil.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSatirSil.ImageOptions.LargeImage = CType(resources.GetObject("btnSatirSil.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSatirSil.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete)
        Me.btnSatirSil.Name = "btnSatirSil"
        '
        'btnOtoGenislik
        '
        Me.btnOtoGenislik.Caption = "Otomatik Genişlik"
        Me.btnOtoGenislik.Id = 6
        Me.btnOtoGenislik.ImageOptions.Image = CType(resources.GetObject("btnOtoGenislik.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOtoGenislik.ImageOptions.LargeImage = CType(resources.GetObject("btnOtoGenislik.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnOtoGenislik.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys))
        Me.btnOtoGenislik.Name = "btnOtoGenislik"
        '
        'btnYukari
        '
        Me.btnYukari.Caption = "Yukarı"
        Me.btnYukari.Id = 8
        Me.btnYukari.ImageOptions.Image = CType(resources.GetObject("btnYukari.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYukari.ImageOptions.LargeImage = CType(resources.GetObject("btnYukari.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYukari.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys))
        Me.btnYukari.Name = "btnYukari"
        '
        'btnAsagi
        '
        Me.btnAsagi.Caption = "Aşağı"
        Me.btnAsagi.Id = 9
        Me.btnAsagi.ImageOptions.Image = CType(resources.GetObject("btnAsagi.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAsagi.ImageOptions.LargeImage = CType(resources.GetObject("btnAsagi.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnAsagi.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.btnAsagi.Name = "btnAsagi"
        '
        'btnKopyala
        '
        Me.btnKopyala.Caption = "Kopyala"
        Me.btnKopyala.Id = 10
        Me.btnKopyala.ImageOptions.Image = CType(resources.GetObject("btnKopyala.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKopyala.ImageOptions.LargeImage = CType(resources.GetObject("btnKopyala.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKopyala.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Multiply), System.Windows.Forms.Keys))
        Me.btnKopyala.Name = "btnKopyala"
        '
        'btnYapistir
        '
        Me.btnYapistir.Caption = "Yapıştır"
        Me.btnYapistir.Id = 11
        Me.btnYapistir.ImageOptions.Image = CType(resources.GetObject("btnYapistir.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYapistir.ImageOptions.LargeImage = CType(resources.GetObject("btnYapistir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYapistir.Name = "btnYapistir"
        '
        'btnDisardanAl
        '
        Me.btnDisardanAl.Caption = "Dışardan Al"
        Me.btnDisardanAl.Id = 12
        Me.btnDisardanAl.ImageOptions.Image = CType(resources.GetObject("btnDisardanAl.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDisardanAl.ImageOptions.LargeImage = CType(resources.GetObject("btnDisardanAl.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDisardanAl.Name = "btnDisardanAl"
        '
        'btnDisaVer
        '
        Me.btnDisaVer.Caption = "Dışa ver"
        Me.btnDisaVer.Id = 13
        Me.btnDisaVer.ImageOptions.Image = CType(resources.GetObject("btnDisaVer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDisaVer.ImageOptions.LargeImage = CType(resources.GetObject("btnDisaVer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDisaVer.Name = "btnDisaVer"
        '
        'btnKolonSecimi
        '
        Me.btnKolonSecimi.Caption = "Kolon Seçimi"
        Me.btnKolonSecimi.Id = 14
        Me.btnKolonSecimi.ImageOptions.Image = CType(resources.GetObject("btnKolonSecimi.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKolonSecimi.ImageOptions.LargeImage = CType(resources.GetObject("btnKolonSecimi.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKolonSecimi.Name = "btnKolonSecimi"
        '
        'btnTemizle
        '
        Me.btnTemizle.Caption = "Temizle"
        Me.btnTemizle.Id = 15
        Me.btnTemizle.ImageOptions.Image = CType(resources.GetObject("btnTemizle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTemizle.ImageOptions.LargeImage = CType(resources.GetObject("btnTemizle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnTemizle.Name = "btnTemizle"
        '
        'btnSablonOlustur
        '
        Me.btnSablonOlustur.Caption = "Şablon Oluştur"
        Me.btnSablonOlustur.Id = 16
        Me.btnSablonOlustur.ImageOptions.Image = CType(resources.GetObject("btnSablonOlustur.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSablonOlustur.ImageOptions.LargeImage = CType(resources.GetObject("btnSablonOlustur.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSablonOlustur.Name = "btnSablonOlustur"
        '
        'StandaloneBarDockControl1
        '
        Me.StandaloneBarDockControl1.CausesValidation = False
        Me.StandaloneBarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl1.Location = New System.Drawing.Point(2, 27)
        Me.StandaloneBarDockControl1.Manager = Me.BarManager1
        Me.StandaloneBarDockControl1.Name = "StandaloneBarDockControl1"
        Me.StandaloneBarDockControl1.Size = New System.Drawing.Size(1393, 27)
        Me.StandaloneBarDockControl1.Text = "StandaloneBarDockControl1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1397, 28)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 722)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1397, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 28)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 694)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1397, 28)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 694)
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GridControl1)
        Me.GroupControl1.Controls.Add(Me.StandaloneBarDockControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 28)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1397, 694)
        Me.GroupControl1.TabIndex = 9
        Me.GroupControl1.Text = "Cari Bilgileri"
        '
        'FrmTopluCariKarti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1397, 722)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "FrmTopluCariKarti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Toplu Cari Kartı"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTopluCariKarti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secCarKod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secOzKod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secVerDaire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secUlke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secIl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secIlce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secBirim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secKdvNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewTopluCariKarti As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARACIK1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARACIK2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARACIK3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARACIK4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARACIK5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents secBirim As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents secOzKod As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secKdvNo As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents secCarKod As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secim As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnKaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnKontrolEt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTumUrunleriGetir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnKapat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents btnSatirEkle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSatirSil As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOtoGenislik As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYukari As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents StandaloneBarDockControl1 As DevExpress.XtraBars.StandaloneBarDockControl
    Friend WithEvents btnAsagi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnKopyala As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYapistir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDisardanAl As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDisaVer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnKolonSecimi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTemizle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSablonOlustur As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn27 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn30 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn31 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secVerDaire As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents secUlke As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents secIl As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents secIlce As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
End Class
