Imports ObredexCommon.Obredex

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RepositoryItemMemoEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents colCAREKLEYEN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARGUNCELLEYEN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAREKLEMETAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCARGUNCELLEMETAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secTeknikKullanici As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents chkIlkNumuneKontrolu As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Until assigned it holds the enum's zero value, which is the default for any
    ''' Enum field whether or not a member has that value.
    ''' </summary>
    Public modul As ObredexCommon.Obredex.Enums.Moduller

    Dim _PotType As PotType

    ''' <summary>
    ''' Typed as the base XtraForm, so any derived form can be stored here. Reaching members of the
    ''' derived form needs a cast. It is Nothing until assigned.
    ''' </summary>
    Dim frm_carlist As DevExpress.XtraEditors.XtraForm

End Class
