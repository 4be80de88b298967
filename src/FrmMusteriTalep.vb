' Declares the designer-managed controls of an XtraForm: option check boxes, a grid with picture
' and button in-place editors, a text box, a file system watcher with a context menu of file
' commands, lookups and text fields. Every control field is declared WithEvents, so any method
' with a matching Handles clause is attached automatically when the field is assigned.
Imports ObredexCommon.Obredex.Classes
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Editors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.ViewInfo
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils.Paint
Imports DevExpress.XtraSplashScreen
Imports ObredexCommon.Obredex.Inputs
Imports System.ComponentModel
Imports System.IO
Imports System.ComponentModel.Design


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMusteriTalep
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Container for the form's non-visual components, so that they can be disposed together with
    ''' the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    'Required by the Windows Form Designer
    ''' <summary>
    ''' A bar static item, not an editor, so its value is shown and read through Caption rather than
    ''' EditValue.
    ''' </summary>
    Friend WithEvents txtkayitno As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' The five check edits below are separate controls, each holding its own Checked value.
    ''' </summary>
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkkaynakli As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkshop As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkkumlama As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chktalasli As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chksilindir As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents WindowsUIButtonPanel1 As DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items are editor templates rather than controls, and one item can serve as the
    ''' in-place editor for several grid columns.
    ''' </summary>
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtyol As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnanaekran As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Unless its SynchronizingObject is set, this watcher raises its change events on a
    ''' thread-pool thread, so handlers that touch controls must marshal to the UI thread.
    ''' </summary>
    Friend WithEvents FileSystemWatcher1 As IO.FileSystemWatcher
    ''' <summary>
    ''' Shortcut menu holding the open, refresh, delete, copy, paste, rename and new-folder items,
    ''' plus the file-type items split by separators.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents btnopen As ToolStripMenuItem
    Friend WithEvents btnrefresh As ToolStripMenuItem
    Friend WithEvents btndelete As ToolStripMenuItem
    Friend WithEvents btncopy As ToolStripMenuItem
    Friend WithEvents btnpaste As ToolStripMenuItem
    Friend WithEvents YeniToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnrename As ToolStripMenuItem
    Friend WithEvents btnnewfolder As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btnxls As ToolStripMenuItem
    Friend WithEvents btnxlsx As ToolStripMenuItem
    Friend WithEvents btndoc As ToolStripMenuItem
    Friend WithEvents btndocx As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btntxt As ToolStripMenuItem
    Friend WithEvents BarButtonItem13 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' For a LookUpEdit, EditValue holds the ValueMember key while the editor shows the matching
    ''' DisplayMember text.
    ''' </summary>
    Friend WithEvents txtekleyen As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtguncelleyen As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A ComboBoxEdit accepts typed text as well as list picks, so its value may not match any item
    ''' in the list.
    ''' </summary>
    Friend WithEvents txtkarttipi As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtcaryetkili As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtcarunvan As DevExpress.XtraEditors.TextEdit

End Class
