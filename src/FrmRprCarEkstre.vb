Imports ObredexCommon.Obredex.Constants
Imports ObredexCommon.Obredex.Database
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Database.Sql
Imports ObredexCommon.Obredex.Format
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports ObredexCommon.Obredex.Editors
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmRprCarEkstre
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares a DevExpress form's controls as Friend WithEvents fields: bar button items, popup
    ''' menus, grid columns, a lookup repository editor, two button edits, two labels and a group
    ''' control. WithEvents lets methods with Handles clauses receive their events, and Friend scope
    ''' lets any code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents btnIslemTipiTumKaldir As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A PopupMenu shows a set of bar items as a context menu; this declaration does not say which
    ''' items it holds.
    ''' </summary>
    Friend WithEvents PopupMenu2 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents btnModulTumIsaretle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnModulTumKaldir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu3 As DevExpress.XtraBars.PopupMenu
    ''' <summary>
    ''' A GridColumn shows one data-source field of its grid view, chosen by its FieldName; the
    ''' declaration fixes neither the binding nor the column order.
    ''' </summary>
    Friend WithEvents colCARHARREFNO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn30 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository item is an editor template, so one lookup definition can serve as the in-place
    ''' editor of several grid columns at once.
    ''' </summary>
    Friend WithEvents secKullanici As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    ''' <summary>
    ''' ButtonEdit is a text editor with embedded buttons whose clicks raise ButtonClick, which
    ''' Handles clauses can catch through WithEvents.
    ''' </summary>
    Friend WithEvents txtGuncelleyen As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtEkleyen As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridColumn34 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn35 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn36 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAROZKOD5 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Assigning a new object to any WithEvents field moves its Handles-clause handlers from the
    ''' old object to the new one.
    ''' </summary>
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn

End Class
