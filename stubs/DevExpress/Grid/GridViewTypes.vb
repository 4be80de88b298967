' Stand-in for the DevExpress WinForms grid: the grid view's options, appearances and event args (DevExpress.XtraGrid.Views.Grid).
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Drawing

Namespace DevExpress.XtraGrid.Views.Grid

    ''' <summary>
    ''' Imitates the DevExpress grid view's option groups, appearance sets and row, cell and
    ''' indicator event arguments as plain properties with defaults. Nothing in these types reads
    ''' the values, so setting an option or appearance changes nothing on its own. In DevExpress,
    ''' the grid view applies these options when it lays out and paints.
    ''' </summary>
    Public Enum DrawFocusRectStyle
        CellFocus = 1
        RowFocus = 2
    End Enum

    Public Class GridOptionsView
        Public Property ShowGroupPanel As Boolean = True
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ColumnHeaderAutoHeight As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowFooter As Boolean
        Public Property ShowIndicator As Boolean = True
        Public Property ShowVerticalLines As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowHorizontalLines As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowAutoFilterRow As Boolean
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowGroupedColumns As Boolean
        Public Property ShowErrorPanel As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowDetailButtons As Boolean = True
    End Class

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
        Public Property AutoExpandAllGroups As Boolean
        Public Property AllowFixedGroups As DefaultBoolean = DefaultBoolean.Default
        Public Property AutoPopulateColumns As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property EnableAppearanceFocusedRow As Boolean = True
        Public Property EnableAppearanceHideSelection As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowSort As Boolean = True
        Public Property AllowFilter As Boolean = True
    End Class

    Public Class GridOptionsMenu
        Public Property EnableFooterMenu As Boolean = True
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableGroupPanelMenu As Boolean = True
        Public Property ShowAutoFilterRowItem As Boolean = True
        Public Property ShowAddNewSummaryItem As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class GridOptionsNavigation
        Public Property EnterMoveNextColumn As Boolean
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
    End Class

    Public Class RowStyleEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Appearance = appearance
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    Public Delegate Sub RowStyleEventHandler(sender As Object, e As RowStyleEventArgs)

    Public Class RowCellStyleEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object, appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.CellValue = cellValue
            Me.Appearance = appearance
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)

    Public Class RowIndicatorCustomDrawEventArgs
        Inherits CustomDrawEventArgs

        Public Sub New(graphics As Graphics, bounds As Rectangle, appearance As AppearanceObject, defaultDraw As Action,
                       rowHandle As Integer, info As IndicatorObjectInfoArgs)
            MyBase.New(graphics, bounds, appearance, defaultDraw)
            Me.RowHandle = rowHandle
            Me.Info = info
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Info As IndicatorObjectInfoArgs
    End Class

    Public Delegate Sub RowIndicatorCustomDrawEventHandler(sender As Object, e As RowIndicatorCustomDrawEventArgs)

End Namespace
