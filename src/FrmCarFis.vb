Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPivotGrid.Customization
Imports ObredexBankaForms
Imports ObredexCommon
Imports ObredexCommon.Obredex.Data.Eta.Models
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Yetki
Imports ObredexComponents
Imports ObredexIrsaliyeForms
Imports ObredexOrderForms
Imports ObredexServicesForms
Imports ObredexStokForms
Imports ObredexCommon.Obredex.Utils.YuklenmeUyari
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCarFis
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These four bar items are declared WithEvents, so a method elsewhere in this partial class
    ''' can subscribe to their ItemClick events with a Handles clause instead of explicit AddHandler
    ''' calls. Being Friend, they can also be reached by other code in the same assembly.
    ''' </summary>
    Friend WithEvents btnIlk As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOnceki As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSonraki As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSon As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtCarFisTipi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' This grid shows the per-currency subtotals. GridColumn10 to GridColumn12 are its columns.
    ''' </summary>
    Friend WithEvents GridControl3 As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' Because this GridView is declared WithEvents, its row and column events can be handled by
    ''' name from any part of this partial class.
    ''' </summary>
    Friend WithEvents GridViewCariAltToplam As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' ButtonEdit fields such as this one carry embedded editor buttons, and their ButtonClick
    ''' events can be handled by name because the field is WithEvents. The txtcarfisrefno field
    ''' below is a plain TextEdit and has no such buttons.
    ''' </summary>
    Friend WithEvents txtcarfisevrakno1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnSeciliMusteriHesapEkstresi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSeciliKarsiMusteriBilgileri As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSeciliKarMusteriHesapEkstresi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtcarfisdovkur As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtcarfisrefno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtcarfiskarrefno As DevExpress.XtraEditors.ButtonEdit
    ''' <summary>
    ''' This custom control comes from the ObredexComponents library, so its behaviour is defined
    ''' there and not in this form.
    ''' </summary>
    Friend WithEvents UserCariBakiye1 As ObredexComponents.userCariBakiye
    Friend WithEvents txtcarfismuhrefno As DevExpress.XtraEditors.ButtonEdit

	''' <summary>
	''' Unlike the controls above, these two fields are Private and not WithEvents, so only code
	''' inside this class can read or set them and no Handles clause can bind to them.
	''' </summary>
	Private TipFis As ObredexCommon.Obredex.Data.Eta.Models.MdlFisTip.Cari
	Private TipGenel As ObredexCommon.Obredex.Data.Eta.Models.MdlFisTip.CariGenel

End Class
