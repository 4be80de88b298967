Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid

Namespace ObredexCommon.Obredex.Views

    ''' <summary>The usual settings of list and data-entry grids, and row moves on a grid bound to a DataTable.</summary>
    Public Class Grid
        Private ReadOnly View As GridView

        Public Sub New(view As GridView)
            Me.View = view
        End Sub

        Public Sub New(view As GridView, barManager As BarManager)
            Me.View = view
        End Sub

        ''' <summary>A read-only list: whole rows focused, row numbers in an indicator this wide; filter row when filtre.</summary>
        Public Sub ListeAyar(indicatorGenislik As Integer, filtre As Boolean)
            View.OptionsBehavior.Editable = False
            View.OptionsSelection.EnableAppearanceFocusedCell = False
            View.FocusRectStyle = DrawFocusRectStyle.RowFocus
            View.OptionsView.ShowAutoFilterRow = filtre
            Indicator(indicatorGenislik)
        End Sub

        ''' <summary>A data-entry grid: editable cells, row numbers in an indicator this wide.</summary>
        Public Sub VeriListeAyar(indicatorGenislik As Integer)
            EditSettings()
            Indicator(indicatorGenislik)
        End Sub

        ''' <summary>Cells are edited in place; Enter moves on to the next cell.</summary>
        Public Sub EditSettings()
            View.OptionsBehavior.Editable = True
            View.OptionsNavigation.EnterMoveNextColumn = True
            View.OptionsView.ShowGroupPanel = False
        End Sub

        ''' <summary>Shows the row numbers (from 1) in an indicator of this width; 0 hides the indicator.</summary>
        Public Sub Indicator(Optional genislik As Integer = 40)
            View.OptionsView.ShowIndicator = genislik > 0
            If genislik <= 0 Then Exit Sub
            View.IndicatorWidth = genislik
            RemoveHandler View.CustomDrawRowIndicator, AddressOf SatirNumarasi
            AddHandler View.CustomDrawRowIndicator, AddressOf SatirNumarasi
        End Sub

        Private Shared Sub SatirNumarasi(sender As Object, e As RowIndicatorCustomDrawEventArgs)
            If e.Info.IsRowIndicator AndAlso e.RowHandle >= 0 Then e.Info.DisplayText = (e.RowHandle + 1).ToString
        End Sub

        ''' <summary>Swaps the focused row with the one above it.</summary>
        Public Sub UpRow()
            Tasi(-1)
        End Sub

        ''' <summary>Swaps the focused row with the one below it.</summary>
        Public Sub DownRow()
            Tasi(1)
        End Sub

        Private Sub Tasi(yon As Integer)
            Dim Handle = View.FocusedRowHandle
            If Handle < 0 OrElse Handle + yon < 0 OrElse Handle + yon >= View.DataRowCount Then Exit Sub
            Dim Bu = View.GetDataRow(Handle)
            Dim Diger = View.GetDataRow(Handle + yon)
            If Bu Is Nothing OrElse Diger Is Nothing Then Exit Sub
            Dim Degerler = Bu.ItemArray
            Bu.ItemArray = Diger.ItemArray
            Diger.ItemArray = Degerler
            View.FocusedRowHandle = Handle + yon
        End Sub

        ''' <summary>Puts an empty row before the focused one.</summary>
        Public Shared Sub ArayaSatir(view As GridView)
            Dim Satir = view.GetDataRow(view.FocusedRowHandle)
            If Satir Is Nothing Then Exit Sub
            Dim Tablo = Satir.Table
            Dim Yer = Tablo.Rows.IndexOf(Satir)
            Tablo.Rows.InsertAt(Tablo.NewRow(), Yer)
            view.FocusedRowHandle = view.GetRowHandle(Yer)
        End Sub

        ''' <summary>Puts a copy of the focused row after it.</summary>
        Public Shared Sub CopyRow(view As GridView)
            Dim Satir = view.GetDataRow(view.FocusedRowHandle)
            If Satir Is Nothing Then Exit Sub
            Dim Tablo = Satir.Table
            Dim Kopya = Tablo.NewRow()
            Kopya.ItemArray = Satir.ItemArray
            Dim Yer = Tablo.Rows.IndexOf(Satir) + 1
            Tablo.Rows.InsertAt(Kopya, Yer)
            view.FocusedRowHandle = view.GetRowHandle(Yer)
        End Sub
    End Class

End Namespace
