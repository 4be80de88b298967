' Stand-in for the DevExpress WinForms grid: the grid view's options, appearances, event args and hit info (DevExpress.XtraGrid.Views.Grid).
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Drawing

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DrawFocusRectStyle
        None = 0
        CellFocus = 1
        RowFocus = 2
        RowFullFocus = 3
    End Enum

    Public Enum GridMultiSelectMode
        RowSelect = 0
        CellSelect = 1
        CheckBoxRowSelect = 2
    End Enum

    Public Enum NewItemRowPosition
        None = 0
        Top = 1
        Bottom = 2
    End Enum

    Public Class GridOptionsView
        Public Property ShowGroupPanel As Boolean = True
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ColumnHeaderAutoHeight As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowFooter As Boolean
        Public Property ShowIndicator As Boolean = True
        Public Property ShowColumnHeaders As Boolean = True
        Public Property ShowVerticalLines As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowHorizontalLines As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowAutoFilterRow As Boolean
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowGroupedColumns As Boolean
        Public Property ShowErrorPanel As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowViewCaption As Boolean
        Public Property RowAutoHeight As Boolean
        Public Property NewItemRowPosition As NewItemRowPosition
    End Class

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property AutoExpandAllGroups As Boolean
        Public Property AllowFixedGroups As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowAddRows As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowDeleteRows As DefaultBoolean = DefaultBoolean.Default
        Public Property AutoPopulateColumns As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Public Property MultiSelect As Boolean
        Public Property MultiSelectMode As GridMultiSelectMode
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property EnableAppearanceFocusedRow As Boolean = True
        Public Property EnableAppearanceHideSelection As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowSort As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowQuickHideColumns As Boolean = True
    End Class

    Public Class GridOptionsFilter
        Public Property AllowFilterEditor As Boolean = True
        Public Property AllowColumnMRUFilterList As Boolean = True
        Public Property AllowMRUFilterList As Boolean = True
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
        Public Property AutoMoveRowFocus As Boolean = True
        Public Property AutoFocusNewRow As Boolean
    End Class

    Public Class GridOptionsFind
        Public Property AlwaysVisible As Boolean
        Public Property FindNullPrompt As String = ""
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property ViewCaption As New AppearanceObject
        Public ReadOnly Property TopNewRow As New AppearanceObject
    End Class

    Public Class RowStyleEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Appearance = appearance
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property HighPriority As Boolean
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

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo

    Public Enum GridHitTest
        None = 0
        RowCell = 1
        RowIndicator = 2
        Column = 3
        Footer = 4
        EmptyRow = 5
    End Enum

    ''' <summary>What lies under a point of the grid.</summary>
    Public Class GridHitInfo
        Public Property HitTest As GridHitTest
        Public Property RowHandle As Integer = GridControl.InvalidRowHandle
        Public Property Column As GridColumn
        Public Property HitPoint As Point

        Public ReadOnly Property InRow As Boolean
            Get
                Return HitTest = GridHitTest.RowCell OrElse HitTest = GridHitTest.RowIndicator
            End Get
        End Property

        Public ReadOnly Property InRowCell As Boolean
            Get
                Return HitTest = GridHitTest.RowCell
            End Get
        End Property

        Public ReadOnly Property InColumn As Boolean
            Get
                Return HitTest = GridHitTest.Column
            End Get
        End Property

        Public ReadOnly Property InColumnPanel As Boolean
            Get
                Return HitTest = GridHitTest.Column
            End Get
        End Property

        Public ReadOnly Property InFooter As Boolean
            Get
                Return HitTest = GridHitTest.Footer
            End Get
        End Property

        Public ReadOnly Property IsValid As Boolean
            Get
                Return HitTest <> GridHitTest.None
            End Get
        End Property
    End Class

End Namespace
