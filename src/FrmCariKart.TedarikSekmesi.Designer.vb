Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraTab
Imports ObredexComponents
Partial Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents GridViewSevkiyat As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents GridViewTeknikNot As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents GridViewSiparis As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents GridViewTeklif As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents GridViewServis As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents secmodul As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents secGCFlagMuh As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents UserListHarPar As ObredexServicesForms.userListHarPar
    Friend WithEvents RepositoryItemCheckEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtGonderimSekli As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtEFatDonemTip As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtSenaryoTipi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtUygulamaTipi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtFirmaTipi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents chkodemesekli As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents txtodemegun As DevExpress.XtraEditors.TextEdit
    Public WithEvents XtraTabControl1 As XtraTabControl
    Public WithEvents tabTedarikBilgileri As XtraTabPage
    Friend WithEvents gridTedarik As DevExpress.XtraGrid.GridControl
    Public WithEvents gridViewTedarik As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn32 As GridColumn
    Friend WithEvents colSTKTEDGUN As GridColumn
    Friend WithEvents colSTKTEDSIPMINMIKTAR As GridColumn
    Friend WithEvents colSTKTEDSIPMAXMIKTAR As GridColumn
    Friend WithEvents GridColumn79 As GridColumn
    Friend WithEvents XtraUserControl11 As XtraUserControl1
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents secStkKod As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BarSubItem6 As BarSubItem
    Friend WithEvents btnSatisSiparisiKapama As BarButtonItem
    Friend WithEvents BarSubItem7 As BarSubItem
    Friend WithEvents btnAlisSiparisiKapama As BarButtonItem
    Friend WithEvents MvvmContext1 As DevExpress.Utils.MVVM.MVVMContext
    Public WithEvents txtsatkod As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtsatvergidaire As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtsattcno As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtsatvergino As DevExpress.XtraEditors.TextEdit
End Class
