<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListNCarKart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListNCarKart))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridCARI_KOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridCARI_ISIM = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridCARI_TEL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridCARI_IL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridULKE_KODU = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridCARI_TIP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridGRUP_KODU = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridRAPOR_KODU1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridRAPOR_KODU2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridRAPOR_KODU3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridRAPOR_KODU4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridRAPOR_KODU5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridCARI_ADRES = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridCARI_ILCE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridVERGI_DAIRESI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridVERGI_NUMARASI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.txtAra = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtAra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.HeaderPanel.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Critical
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView1.ColumnPanelRowHeight = 35
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridCARI_KOD, Me.GridCARI_ISIM, Me.GridCARI_TEL, Me.GridCARI_IL, Me.GridULKE_KODU, Me.GridCARI_TIP, Me.GridGRUP_KODU, Me.GridRAPOR_KODU1, Me.GridRAPOR_KODU2, Me.GridRAPOR_KODU3, Me.GridRAPOR_KODU4, Me.GridRAPOR_KODU5, Me.GridCARI_ADRES, Me.GridCARI_ILCE, Me.GridVERGI_DAIRESI, Me.GridVERGI_NUMARASI, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.IndicatorWidth = 40
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridCARI_KOD
        '
        Me.GridCARI_KOD.Caption = "Cari kod"
        Me.GridCARI_KOD.FieldName = "CARI_KOD"
        Me.GridCARI_KOD.Name = "GridCARI_KOD"
        Me.GridCARI_KOD.OptionsFilter.AllowFilter = False
        Me.GridCARI_KOD.ShowUnboundExpressionMenu = True
        Me.GridCARI_KOD.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "CARKOD", "{0}")})
        Me.GridCARI_KOD.Visible = True
        Me.GridCARI_KOD.VisibleIndex = 0
        Me.GridCARI_KOD.Width = 86
        '
        'GridCARI_ISIM
        '
        Me.GridCARI_ISIM.Caption = "Cari isim"
        Me.GridCARI_ISIM.FieldName = "CARI_ISIM"
        Me.GridCARI_ISIM.Name = "GridCARI_ISIM"
        Me.GridCARI_ISIM.Visible = True
        Me.GridCARI_ISIM.VisibleIndex = 1
        '
        'GridCARI_TEL
        '
        Me.GridCARI_TEL.Caption = "Telefon"
        Me.GridCARI_TEL.FieldName = "CARI_TEL"
        Me.GridCARI_TEL.Name = "GridCARI_TEL"
        Me.GridCARI_TEL.Visible = True
        Me.GridCARI_TEL.VisibleIndex = 8
        '
        'GridCARI_IL
        '
        Me.GridCARI_IL.Caption = "il"
        Me.GridCARI_IL.FieldName = "CARI_IL"
        Me.GridCARI_IL.Name = "GridCARI_IL"
        Me.GridCARI_IL.Visible = True
        Me.GridCARI_IL.VisibleIndex = 4
        '
        'GridULKE_KODU
        '
        Me.GridULKE_KODU.Caption = "Ülke"
        Me.GridULKE_KODU.FieldName = "ULKE_KODU"
        Me.GridULKE_KODU.Name = "GridULKE_KODU"
        Me.GridULKE_KODU.Visible = True
        Me.GridULKE_KODU.VisibleIndex = 7
        '
        'GridCARI_TIP
        '
        Me.GridCARI_TIP.Caption = "Cari Tipi A/S"
        Me.GridCARI_TIP.FieldName = "CARI_TIP"
        Me.GridCARI_TIP.Name = "GridCARI_TIP"
        Me.GridCARI_TIP.Visible = True
        Me.GridCARI_TIP.VisibleIndex = 9
        Me.GridCARI_TIP.Width = 78
        '
        'GridGRUP_KODU
        '
        Me.GridGRUP_KODU.Caption = "Grup Kodu"
        Me.GridGRUP_KODU.FieldName = "GRUP_KODU"
        Me.GridGRUP_KODU.Name = "GridGRUP_KODU"
        Me.GridGRUP_KODU.Visible = True
        Me.GridGRUP_KODU.VisibleIndex = 10
        '
        'GridRAPOR_KODU1
        '
        Me.GridRAPOR_KODU1.Caption = "Rapor Kodu 1"
        Me.GridRAPOR_KODU1.FieldName = "RAPOR_KODU1"
        Me.GridRAPOR_KODU1.Name = "GridRAPOR_KODU1"
        Me.GridRAPOR_KODU1.Visible = True
        Me.GridRAPOR_KODU1.VisibleIndex = 11
        Me.GridRAPOR_KODU1.Width = 84
        '
        'GridRAPOR_KODU2
        '
        Me.GridRAPOR_KODU2.Caption = "Rapor Kodu 2"
        Me.GridRAPOR_KODU2.FieldName = "RAPOR_KODU2"
        Me.GridRAPOR_KODU2.Name = "GridRAPOR_KODU2"
        Me.GridRAPOR_KODU2.Visible = True
        Me.GridRAPOR_KODU2.VisibleIndex = 12
        Me.GridRAPOR_KODU2.Width = 84
        '
        'GridRAPOR_KODU3
        '
        Me.GridRAPOR_KODU3.Caption = "Rapor Kodu 3"
        Me.GridRAPOR_KODU3.FieldName = "RAPOR_KODU3"
        Me.GridRAPOR_KODU3.Name = "GridRAPOR_KODU3"
        Me.GridRAPOR_KODU3.Visible = True
        Me.GridRAPOR_KODU3.VisibleIndex = 13
        Me.GridRAPOR_KODU3.Width = 84
        '
        'GridRAPOR_KODU4
        '
        Me.GridRAPOR_KODU4.Caption = "Rapor Kodu 4"
        Me.GridRAPOR_KODU4.FieldName = "RAPOR_KODU4"
        Me.GridRAPOR_KODU4.Name = "GridRAPOR_KODU4"
        Me.GridRAPOR_KODU4.Visible = True
        Me.GridRAPOR_KODU4.VisibleIndex = 14
        Me.GridRAPOR_KODU4.Width = 84
        '
        'GridRAPOR_KODU5
        '
        Me.GridRAPOR_KODU5.Caption = "Rapor Kodu 5"
        Me.GridRAPOR_KODU5.FieldName = "RAPOR_KODU5"
        Me.GridRAPOR_KODU5.Name = "GridRAPOR_KODU5"
        Me.GridRAPOR_KODU5.Visible = True
        Me.GridRAPOR_KODU5.VisibleIndex = 15
        Me.GridRAPOR_KODU5.Width = 115
        '
        'GridCARI_ADRES
        '
        Me.GridCARI_ADRES.Caption = "Adres"
        Me.GridCARI_ADRES.FieldName = "CARI_ADRES"
        Me.GridCARI_ADRES.Name = "GridCARI_ADRES"
        Me.GridCARI_ADRES.Visible = True
        Me.GridCARI_ADRES.VisibleIndex = 6
        '
        'GridCARI_ILCE
        '
        Me.GridCARI_ILCE.Caption = "İlçe"
        Me.GridCARI_ILCE.FieldName = "CARI_ILCE"
        Me.GridCARI_ILCE.Name = "GridCARI_ILCE"
        Me.GridCARI_ILCE.Visible = True
        Me.GridCARI_ILCE.VisibleIndex = 5
        '
        'GridVERGI_DAIRESI
        '
        Me.GridVERGI_DAIRESI.Caption = "Vergi Dairesi"
        Me.GridVERGI_DAIRESI.FieldName = "VERGI_DAIRESI"
        Me.GridVERGI_DAIRESI.Name = "GridVERGI_DAIRESI"
        Me.GridVERGI_DAIRESI.Visible = True
        Me.GridVERGI_DAIRESI.VisibleIndex = 2
        Me.GridVERGI_DAIRESI.Width = 80
        '
        'GridVERGI_NUMARASI
        '
        Me.GridVERGI_NUMARASI.Caption = "Veri No"
        Me.GridVERGI_NUMARASI.FieldName = "VERGI_NUMARASI"
        Me.GridVERGI_NUMARASI.Name = "GridVERGI_NUMARASI"
        Me.GridVERGI_NUMARASI.Visible = True
        Me.GridVERGI_NUMARASI.VisibleIndex = 3
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Cari Borç Toplamı"
        Me.GridColumn17.DisplayFormat.FormatString = "n3"
        Me.GridColumn17.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn17.FieldName = "CARBORCTOP"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "CARBORCTOP", "{0:n3}")})
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Cari Alacak Toplam"
        Me.GridColumn18.DisplayFormat.FormatString = "n3"
        Me.GridColumn18.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn18.FieldName = "CARALACAKTOP"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "CARALACAKTOP", "{0:n3}")})
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Cari Bakiye"
        Me.GridColumn19.DisplayFormat.FormatString = "n3"
        Me.GridColumn19.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn19.FieldName = "CARBAKIYE"
        Me.GridColumn19.Name = "GridColumn19"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 22)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1374, 636)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.GridControl1)
        ButtonImageOptions1.Image = CType(resources.GetObject("ButtonImageOptions1.Image"), System.Drawing.Image)
        Me.GroupControl2.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Dışa Ver", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.GroupControl2.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.GroupStyle = DevExpress.Utils.GroupStyle.Card
        Me.GroupControl2.Location = New System.Drawing.Point(0, 54)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1374, 658)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Liste"
        '
        'txtAra
        '
        Me.txtAra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAra.Location = New System.Drawing.Point(0, 22)
        Me.txtAra.Name = "txtAra"
        Me.txtAra.Properties.AutoHeight = False
        Me.txtAra.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtAra.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.txtAra.Size = New System.Drawing.Size(1374, 32)
        Me.txtAra.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.txtAra)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.GroupStyle = DevExpress.Utils.GroupStyle.Card
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1374, 54)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "Filtre"
        '
        'FrmListNCarKart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1374, 712)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.IconOptions.Image = CType(resources.GetObject("FrmListNCarKart.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "FrmListNCarKart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cari Kart Listesi"
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.txtAra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridVERGI_NUMARASI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridVERGI_DAIRESI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridCARI_ILCE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridCARI_ADRES As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridRAPOR_KODU5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridRAPOR_KODU4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridRAPOR_KODU3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridRAPOR_KODU2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridRAPOR_KODU1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridGRUP_KODU As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridCARI_TIP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridULKE_KODU As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridCARI_IL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridCARI_TEL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridCARI_ISIM As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridCARI_KOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Public WithEvents txtAra As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
End Class
