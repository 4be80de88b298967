Partial Class FrmRprCarEkstre
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCarUnvan As DevExpress.XtraEditors.TextEdit
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabKriterler As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtOzelKod11 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblOzkod1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabRapor As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkBakiyesizler As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAlacakBakiyesi As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCalismayanKartlar As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCalisanKartlar As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBorcBakiyesi As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOzkod3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOzkod2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOzelKod15 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblOzkod4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOzelKod14 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblOzkod5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOzelKod12 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtOzelKod13 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewDetay As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkModuller As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCarUnvan2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOzelKod25 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOzelKod24 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCarKod2 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtOzelKod22 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtOzelKod21 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtOzelKod23 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabDetay As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
End Class
