' Stand-in for the DevExpress WinForms grid: GridView, which shows the control's DataSource rows through its visible columns.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Xml
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Drawing
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Views.Grid

    ''' <summary>
    ''' A table view. Row handles are the positions of the rows as shown (after filter and sort); the rows are read from and
    ''' written to the data source itself. The control's DataGridView runs in virtual mode and asks the view for every cell.
    ''' Cells are edited in the column's editor (ColumnEdit.CreateEditor, or a text editor) laid over the cell.
    ''' </summary>
    Public Class GridView
        Inherits ColumnView

        Private _surface As GridSurface
        Private _boundSource As Object
        Private _table As DataTable
        Private _dv As DataView
        Private _list As IList
        Private _sourceList As IList
        Private _sourceIndex As Dictionary(Of Object, Integer)
        Private _baseFilter As String = ""
        Private _findText As String = ""
        Private ReadOnly _autoFilters As New Dictionary(Of GridColumn, String)
        Private ReadOnly _autoFilterTexts As New Dictionary(Of GridColumn, String)
        Private _sortColumn As GridColumn
        Private _sortOrder As DevExpress.Data.ColumnSortOrder
        Private _shown As New List(Of GridColumn)
        Private _focusedRow As Integer = GridControl.InvalidRowHandle
        Private _focusedColumn As GridColumn
        Private _focusedObject As Object
        Private _sync As Integer
        Private _editor As BaseEdit
        Private _editorRow As Integer
        Private _editorColumn As GridColumn
        Private _editorModified As Boolean
        Private _settingEditor As Boolean
        Private _textItem As RepositoryItem
        Private ReadOnly _filterBoxes As New List(Of TextBox)
        Private _findBox As TextBox
        Private _findVisible As Boolean
        Private _customization As Form
        Private _groupCount As Integer
        Private _display As List(Of Integer)
        Private _indexOf As Dictionary(Of Integer, Integer)
        Private _groupTexts As Dictionary(Of Integer, String)

#Region "Options and appearance"

        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public Property IndicatorWidth As Integer = -1
        Public Property RowHeight As Integer = -1
        Public Property ColumnPanelRowHeight As Integer = -1
        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.CellFocus
        Public Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles
        Public Property CustomizationFormBounds As Rectangle

#End Region

#Region "Events"

        Public Event FocusedRowObjectChanged As FocusedRowObjectChangedEventHandler
        Public Event FocusedColumnChanged As FocusedColumnChangedEventHandler
        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CustomColumnDisplayText As CustomColumnDisplayTextEventHandler
        Public Event RowStyle As RowStyleEventHandler
        Public Event RowCellStyle As RowCellStyleEventHandler
        Public Event CustomDrawRowIndicator As RowIndicatorCustomDrawEventHandler
        Public Event CustomDrawCell As RowCellCustomDrawEventHandler
        Public Event RowDeleted As DevExpress.Data.RowDeletedEventHandler
        Public Event SelectionChanged As DevExpress.Data.SelectionChangedEventHandler

#End Region

#Region "Binding to the control"

        Friend Overrides Sub Attach()
            If IsInitializing OrElse GridControl Is Nothing OrElse GridControl.MainView IsNot Me Then Return
            Dim s = GridControl.Surface
            If _surface IsNot s Then
                _surface = s
                s.View = Me
                AddHandler s.CellValueNeeded, AddressOf Surface_CellValueNeeded
                AddHandler s.CellFormatting, AddressOf Surface_CellFormatting
                AddHandler s.CellPainting, AddressOf Surface_CellPainting
                AddHandler s.CurrentCellChanged, AddressOf Surface_CurrentCellChanged
                AddHandler s.CellClick, AddressOf Surface_CellClick
                AddHandler s.ColumnHeaderMouseClick, AddressOf Surface_ColumnHeaderMouseClick
                AddHandler s.ColumnWidthChanged, AddressOf Surface_ColumnWidthChanged
                AddHandler s.Scroll, AddressOf Surface_Scroll
                AddHandler s.RowPostPaint, AddressOf Surface_RowPostPaint
                AddHandler s.Resize, AddressOf Surface_Scroll
                AddHandler GridControl.FooterPanel.Paint, AddressOf Footer_Paint
            End If
            If GridControl.DataSource IsNot _boundSource OrElse (_dv Is Nothing AndAlso _list Is Nothing) Then
                BindData()
            Else
                RebuildColumns()
            End If
        End Sub

        Friend Overrides Sub Detach()
            If _surface Is Nothing Then Return
            HideEditor()
            Dim s = _surface
            s.View = Nothing
            RemoveHandler s.CellValueNeeded, AddressOf Surface_CellValueNeeded
            RemoveHandler s.CellFormatting, AddressOf Surface_CellFormatting
            RemoveHandler s.CellPainting, AddressOf Surface_CellPainting
            RemoveHandler s.CurrentCellChanged, AddressOf Surface_CurrentCellChanged
            RemoveHandler s.CellClick, AddressOf Surface_CellClick
            RemoveHandler s.ColumnHeaderMouseClick, AddressOf Surface_ColumnHeaderMouseClick
            RemoveHandler s.ColumnWidthChanged, AddressOf Surface_ColumnWidthChanged
            RemoveHandler s.Scroll, AddressOf Surface_Scroll
            RemoveHandler s.RowPostPaint, AddressOf Surface_RowPostPaint
            RemoveHandler s.Resize, AddressOf Surface_Scroll
            RemoveHandler GridControl.FooterPanel.Paint, AddressOf Footer_Paint
            _surface = Nothing
        End Sub

        Protected Friend Overrides Sub OnDataSourceChanged()
            If _surface Is Nothing Then
                Attach()
            Else
                BindData()
            End If
        End Sub

        ''' <summary>Reads the control's DataSource: a DataTable (or DataView, DataSet, BindingSource over one) is shown
        ''' through a DataView of the view's own, which carries the view's filter and sort; any other list is shown as is.</summary>
        Private Sub BindData()
            HideEditor()
            If _dv IsNot Nothing Then RemoveHandler _dv.ListChanged, AddressOf Data_ListChanged
            If TypeOf _list Is IBindingList Then RemoveHandler CType(_list, IBindingList).ListChanged, AddressOf Data_ListChanged
            _table = Nothing : _dv = Nothing : _list = Nothing : _sourceList = Nothing : _sourceIndex = Nothing
            _baseFilter = ""
            _boundSource = If(GridControl Is Nothing, Nothing, GridControl.DataSource)
            Dim src = _boundSource
            Dim sort = ""
            If TypeOf src Is BindingSource Then src = CType(src, BindingSource).List
            If TypeOf src Is DataTable Then
                _table = CType(src, DataTable)
                _sourceList = _table.DefaultView
            ElseIf TypeOf src Is DataView Then
                Dim v = CType(src, DataView)
                _table = v.Table
                ' The source DataView's RowFilter and Sort are copied once into the view's own
                ' DataView, so later changes to them are not followed, unlike DevExpress, which
                ' reads the bound DataView itself.
                _baseFilter = v.RowFilter
                sort = v.Sort
                _sourceList = v
            ElseIf TypeOf src Is IListSource Then
                _list = CType(src, IListSource).GetList()
            ElseIf TypeOf src Is IList Then
                _list = CType(src, IList)
            End If
            If _table IsNot Nothing Then
                _dv = New DataView(_table)
                Try
                    _dv.Sort = sort
                Catch ex As Exception
                End Try
                AddHandler _dv.ListChanged, AddressOf Data_ListChanged
            ElseIf _list IsNot Nothing Then
                _sourceList = _list
                If TypeOf _list Is IBindingList Then AddHandler CType(_list, IBindingList).ListChanged, AddressOf Data_ListChanged
            End If
            If Columns.Count = 0 AndAlso OptionsBehavior.AutoPopulateColumns Then PopulateColumns()
            ApplySort()
            ApplyFilter()
            RebuildColumns()
            Dim prevRow = _focusedRow
            _focusedObject = Nothing
            _focusedRow = GridControl.InvalidRowHandle
            ' The focus starts on the first row and is not tied to a BindingSource's Position,
            ' which DevExpress keeps in step with the focused row.
            SetFocus(If(DataRowCount > 0, 0, GridControl.InvalidRowHandle), If(_focusedColumn, FirstFocusable()), False, prevRow)
            InvalidateAll()
        End Sub

        Private Sub Data_ListChanged(sender As Object, e As ListChangedEventArgs)
            _sourceIndex = Nothing
            If _sync > 0 Then Return
            If e.ListChangedType = ListChangedType.ItemChanged AndAlso _display Is Nothing AndAlso _surface IsNot Nothing AndAlso e.NewIndex >= 0 AndAlso e.NewIndex < _surface.RowCount Then
                _surface.InvalidateRow(e.NewIndex)
                GridControl.FooterPanel.Invalidate()
                Return
            End If
            SyncRows()
        End Sub

        ''' <summary>Matches the surface's row count to the data and keeps the focus on a row that exists.</summary>
        Private Sub SyncRows()
            Dim n = DataRowCount
            BuildDisplay()
            If _surface IsNot Nothing Then
                _sync += 1
                Try
                    Dim want = If(_surface.ColumnCount = 0, 0, DisplayCount)
                    If _surface.RowCount <> want Then _surface.RowCount = want
                Catch ex As InvalidOperationException
                Finally
                    _sync -= 1
                End Try
            End If
            If n = 0 Then
                If _focusedRow <> GridControl.InvalidRowHandle Then SetFocus(GridControl.InvalidRowHandle, _focusedColumn, False, _focusedRow)
            ElseIf _focusedRow < 0 AndAlso Not IsGroupRow(_focusedRow) Then
                SetFocus(0, If(_focusedColumn, FirstFocusable()), False, _focusedRow)
            ElseIf _focusedRow >= n Then
                SetFocus(n - 1, _focusedColumn, False, _focusedRow)
            Else
                SyncCurrentCell()
                Dim obj = GetRow(_focusedRow)
                If obj IsNot _focusedObject Then
                    _focusedObject = obj
                    RaiseEvent FocusedRowObjectChanged(Me, New FocusedRowObjectChangedEventArgs)
                End If
            End If
            InvalidateAll()
        End Sub

        Private Sub InvalidateAll()
            If _surface Is Nothing Then Return
            _surface.Invalidate()
            GridControl.FooterPanel.Invalidate()
        End Sub

        ''' <summary>Makes one column per field of the data (used when the designer gave the view none).</summary>
        Private Sub PopulateColumns()
            Dim fields As New List(Of String)
            If _table IsNot Nothing Then
                For Each c As DataColumn In _table.Columns
                    fields.Add(c.ColumnName)
                Next
            ElseIf _list IsNot Nothing Then
                For Each p As PropertyDescriptor In ListBindingHelper.GetListItemProperties(_list)
                    fields.Add(p.Name)
                Next
            End If
            If fields.Count = 0 Then Return
            BeginInit()
            Columns.Clear()
            For Each f In fields
                Columns.AddVisible(f, f)
            Next
            EndInit()
        End Sub

        Public Overrides ReadOnly Property VisibleColumns As List(Of GridColumn)
            Get
                Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ThenBy(Function(c) Columns.IndexOf(c)).ToList()
            End Get
        End Property

        Friend Overrides Sub OnColumnChanged(column As GridColumn, layout As Boolean)
            If _surface Is Nothing OrElse IsInitializing OrElse _sync > 0 Then Return
            If layout OrElse column Is Nothing Then
                RebuildColumns()
            Else
                Dim i = _shown.IndexOf(column)
                If i < 0 Then Return
                _sync += 1
                Try
                    Dim dc = _surface.Columns(i)
                    dc.HeaderText = HeaderText(column)
                    If dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill Then dc.FillWeight = Math.Max(column.Width, 1) Else dc.Width = Math.Max(column.Width, 5)
                Finally
                    _sync -= 1
                End Try
                _surface.Invalidate()
                GridControl.FooterPanel.Invalidate()
            End If
        End Sub

        Private Shared Function HeaderText(c As GridColumn) As String
            Return If(c.OptionsColumn.ShowCaption, c.GetCaption(), "")
        End Function

        ''' <summary>Makes the surface's columns from the visible columns, in VisibleIndex order.</summary>
        Private Sub RebuildColumns()
            If _surface Is Nothing Then Return
            If _editor IsNot Nothing Then CloseEditor()
            _sync += 1
            Try
                SyncOptions()
                _shown = VisibleColumns
                _surface.RowCount = 0
                _surface.Columns.Clear()
                Dim cols As New List(Of DataGridViewColumn)
                For Each c In _shown
                    Dim dc As New DataGridViewTextBoxColumn With {.HeaderText = HeaderText(c), .Tag = c, .ReadOnly = True,
                        .SortMode = DataGridViewColumnSortMode.Programmatic, .MinimumWidth = 5}
                    If OptionsView.ColumnAutoWidth Then
                        dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        dc.FillWeight = Math.Max(c.Width, 1)
                    Else
                        dc.Width = Math.Max(c.Width, 5)
                    End If
                    If IsNumericColumn(c) Then dc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Dim ha = If(Appearance.HeaderPanel.Options.UseTextOptions, Appearance.HeaderPanel.TextOptions.HAlignment, HorzAlignment.Default)
                    dc.HeaderCell.Style.Alignment = ToContentAlignment(ha, DataGridViewContentAlignment.MiddleLeft)
                    If c Is _sortColumn Then dc.HeaderCell.SortGlyphDirection = If(_sortOrder = DevExpress.Data.ColumnSortOrder.Descending, SortOrder.Descending, SortOrder.Ascending)
                    cols.Add(dc)
                Next
                _surface.Columns.AddRange(cols.ToArray())
                BuildDisplay()
                _surface.RowCount = If(cols.Count = 0, 0, DisplayCount)
            Catch ex As InvalidOperationException
            Finally
                _sync -= 1
            End Try
            BuildFilterRow()
            SyncCurrentCell()
            InvalidateAll()
        End Sub

        ''' <summary>Puts the view's options on the surface (run before each paint, so options set in code take effect).</summary>
        Friend Sub SyncOptions()
            If _surface Is Nothing Then Return
            Dim s = _surface
            Dim g = GridControl
            SetIfChanged(s.RowHeadersVisible, OptionsView.ShowIndicator, Sub(x) s.RowHeadersVisible = x)
            Dim iw = If(IndicatorWidth > 4, IndicatorWidth, 24)
            If s.RowHeadersWidth <> iw Then s.RowHeadersWidth = iw
            Dim hh = If(ColumnPanelRowHeight > 4, ColumnPanelRowHeight, 24)
            If s.ColumnHeadersHeight <> hh Then s.ColumnHeadersHeight = hh
            Dim rh = If(RowHeight > 4, RowHeight, 22)
            If s.RowTemplate.Height <> rh Then s.RowTemplate.Height = rh
            If s.EnableHeadersVisualStyles Then s.EnableHeadersVisualStyles = False
            Dim hp = Appearance.HeaderPanel
            If hp.Options.UseFont AndAlso hp.Font IsNot Nothing AndAlso s.ColumnHeadersDefaultCellStyle.Font IsNot hp.Font Then s.ColumnHeadersDefaultCellStyle.Font = hp.Font
            If hp.Options.UseForeColor AndAlso s.ColumnHeadersDefaultCellStyle.ForeColor <> hp.ForeColor Then s.ColumnHeadersDefaultCellStyle.ForeColor = hp.ForeColor
            If s.ColumnHeadersDefaultCellStyle.WrapMode <> DataGridViewTriState.True Then s.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
            Dim rowAp = Appearance.Row
            If rowAp.Options.UseFont AndAlso rowAp.Font IsNot Nothing AndAlso s.DefaultCellStyle.Font IsNot rowAp.Font Then s.DefaultCellStyle.Font = rowAp.Font
            Dim v = OptionsView.ShowVerticalLines <> DefaultBoolean.False
            Dim h = OptionsView.ShowHorizontalLines <> DefaultBoolean.False
            Dim border = If(v AndAlso h, DataGridViewCellBorderStyle.Single, If(v, DataGridViewCellBorderStyle.SingleVertical, If(h, DataGridViewCellBorderStyle.SingleHorizontal, DataGridViewCellBorderStyle.None)))
            If s.CellBorderStyle <> border Then s.CellBorderStyle = border
            SetIfChanged(g.FooterPanel.Visible, OptionsView.ShowFooter, Sub(x) g.FooterPanel.Visible = x)
            SetIfChanged(g.FilterPanel.Visible, OptionsView.ShowAutoFilterRow, Sub(x) g.FilterPanel.Visible = x)
            SetIfChanged(g.FindPanel.Visible, _findVisible, Sub(x) g.FindPanel.Visible = x)
            If g.FindPanel.Visible AndAlso _findBox Is Nothing Then BuildFindPanel()
            Dim autoFill = OptionsView.ColumnAutoWidth
            For i = 0 To Math.Min(_shown.Count, s.ColumnCount) - 1
                Dim dc = s.Columns(i)
                Dim want = If(autoFill, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.None)
                If dc.AutoSizeMode <> want Then
                    _sync += 1
                    dc.AutoSizeMode = want
                    If autoFill Then dc.FillWeight = Math.Max(_shown(i).Width, 1) Else dc.Width = Math.Max(_shown(i).Width, 5)
                    _sync -= 1
                End If
            Next
        End Sub

        Private Shared Sub SetIfChanged(current As Boolean, wanted As Boolean, apply As Action(Of Boolean))
            If current <> wanted Then apply(wanted)
        End Sub

        Public Overrides Sub RefreshData()
            If _surface Is Nothing Then Return
            SyncRows()
        End Sub

#End Region

#Region "Rows and values"

        Private ReadOnly Property Rows As IList
            Get
                If _dv IsNot Nothing Then Return _dv
                Return _list
            End Get
        End Property

        Public ReadOnly Property DataRowCount As Integer
            Get
                Dim r = Rows
                Return If(r Is Nothing, 0, r.Count)
            End Get
        End Property

        ''' <summary>
        ''' Equals DataRowCount here even when the rows are grouped, while DevExpress's RowCount
        ''' also counts the shown group rows.
        ''' </summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Return DataRowCount
            End Get
        End Property

        ''' <summary>How many of the first SortInfo columns group the rows.</summary>
        Public Property GroupCount As Integer
            Get
                Return _groupCount
            End Get
            Set(value As Integer)
                _groupCount = Math.Max(0, value)
                If _surface IsNot Nothing AndAlso Not IsInitializing Then
                    ApplySort()
                    RebuildColumns()
                End If
            End Set
        End Property

        Private Function GroupColumns() As List(Of GridColumn)
            Return SortInfo.Take(_groupCount).Select(Function(i) i.Column).Where(Function(c) c IsNot Nothing).ToList()
        End Function

        ''' <summary>Surface row index of a row handle (when grouped, a group row sits above each group's data rows).</summary>
        Private Function IndexOfHandle(rowHandle As Integer) As Integer
            If _display Is Nothing Then Return rowHandle
            Dim i As Integer
            If _indexOf.TryGetValue(rowHandle, i) Then Return i
            Return -1
        End Function

        Private Function HandleAt(index As Integer) As Integer
            If _display Is Nothing Then Return index
            If index < 0 OrElse index >= _display.Count Then Return GridControl.InvalidRowHandle
            Return _display(index)
        End Function

        Private ReadOnly Property DisplayCount As Integer
            Get
                Return If(_display Is Nothing, DataRowCount, _display.Count)
            End Get
        End Property

        ''' <summary>Lays out the group rows (handles -1, -2, ...) between the data rows, which are sorted by the group columns.</summary>
        Private Sub BuildDisplay()
            Dim g = GroupColumns()
            If g.Count = 0 Then
                _display = Nothing
                _indexOf = Nothing
                _groupTexts = Nothing
                Return
            End If
            ' Each group row is followed by all of its data rows and no group can be collapsed, as
            ' it can in DevExpress.
            _display = New List(Of Integer)
            _indexOf = New Dictionary(Of Integer, Integer)
            _groupTexts = New Dictionary(Of Integer, String)
            Dim prev As String = Nothing
            Dim groupNo = 0
            For h = 0 To DataRowCount - 1
                Dim row = h
                Dim texts = g.Select(Function(c) FormatValue(GetRowCellValue(row, c), If(c.GroupFormat.FormatType <> FormatType.None, c.GroupFormat, c.DisplayFormat))).ToList()
                Dim key = String.Join(ChrW(1), texts)
                If h = 0 OrElse key <> prev Then
                    groupNo += 1
                    _indexOf(-groupNo) = _display.Count
                    _display.Add(-groupNo)
                    _groupTexts(-groupNo) = String.Join(" - ", g.Select(Function(c, i) c.GetCaption() & ": " & texts(i)))
                    prev = key
                End If
                _indexOf(h) = _display.Count
                _display.Add(h)
            Next
        End Sub

        Private Sub Surface_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
            Dim h = HandleAt(e.RowIndex)
            If h >= 0 OrElse _groupTexts Is Nothing OrElse Not _groupTexts.ContainsKey(h) Then Return
            Dim ap = Appearance.GroupRow
            Dim left = If(_surface.RowHeadersVisible, _surface.RowHeadersWidth, 0) + 4
            Dim r As New Rectangle(e.RowBounds.Left + left, e.RowBounds.Top, _surface.DisplayRectangle.Width - left, e.RowBounds.Height)
            TextRenderer.DrawText(e.Graphics, _groupTexts(h), If(ap.Options.UseFont AndAlso ap.Font IsNot Nothing, ap.Font, New Font(_surface.Font, FontStyle.Bold)), r,
                                  If(ap.Options.UseForeColor AndAlso Not ap.ForeColor.IsEmpty, ap.ForeColor, SystemColors.ControlText), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.SingleLine)
        End Sub

        Private Function IsValidRowHandle(rowHandle As Integer) As Boolean
            Return rowHandle >= 0 AndAlso rowHandle < DataRowCount
        End Function

        Private Function IsGroupRow(rowHandle As Integer) As Boolean
            Return rowHandle < 0 AndAlso _indexOf IsNot Nothing AndAlso _indexOf.ContainsKey(rowHandle)
        End Function

        ''' <summary>The row object at a handle: a DataRowView for table data, else the list item.</summary>
        Private Function GetRow(rowHandle As Integer) As Object
            If Not IsValidRowHandle(rowHandle) Then Return Nothing
            Return Rows(rowHandle)
        End Function

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Dim r = TryCast(GetRow(rowHandle), DataRowView)
            Return If(r Is Nothing, Nothing, r.Row)
        End Function

        Private Function GetValue(row As Object, fieldName As String) As Object
            If row Is Nothing OrElse String.IsNullOrEmpty(fieldName) Then Return Nothing
            Dim drv = TryCast(row, DataRowView)
            If drv IsNot Nothing Then
                Dim dr = drv.Row
                If Not dr.Table.Columns.Contains(fieldName) Then Return Nothing
                If dr.RowState = DataRowState.Deleted Then Return dr(fieldName, DataRowVersion.Original)
                Return dr(fieldName)
            End If
            Dim p = TypeDescriptor.GetProperties(row).Find(fieldName, True)
            Return If(p Is Nothing, Nothing, p.GetValue(row))
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Return GetValue(GetRow(rowHandle), fieldName)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            Return GetValue(GetRow(rowHandle), column.FieldName)
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(_focusedRow, fieldName)
        End Function

        Public Function GetFocusedRowCellValue(column As GridColumn) As Object
            Return GetRowCellValue(_focusedRow, column)
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, column As GridColumn) As String
            If column Is Nothing OrElse Not IsValidRowHandle(rowHandle) Then Return ""
            Return GetDisplayText(rowHandle, column)
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, fieldName As String) As String
            Return GetRowCellDisplayText(rowHandle, Columns(fieldName))
        End Function

        ''' <summary>Position of a shown row in the source list (the table's rows in their own order).</summary>
        Public Function GetDataSourceRowIndex(rowHandle As Integer) As Integer
            Dim row = GetRow(rowHandle)
            If row Is Nothing Then Return -1
            If _sourceList Is Nothing Then Return rowHandle
            If _sourceIndex Is Nothing Then
                _sourceIndex = New Dictionary(Of Object, Integer)
                For i = 0 To _sourceList.Count - 1
                    Dim k = KeyOf(_sourceList(i))
                    If Not _sourceIndex.ContainsKey(k) Then _sourceIndex.Add(k, i)
                Next
            End If
            Dim idx As Integer
            If _sourceIndex.TryGetValue(KeyOf(row), idx) Then Return idx
            Return -1
        End Function

        Private Shared Function KeyOf(item As Object) As Object
            Dim drv = TryCast(item, DataRowView)
            Return If(drv Is Nothing, item, drv.Row)
        End Function

        Public Function GetRowHandle(dataSourceIndex As Integer) As Integer
            If _sourceList Is Nothing OrElse dataSourceIndex < 0 OrElse dataSourceIndex >= _sourceList.Count Then Return GridControl.InvalidRowHandle
            Dim k = KeyOf(_sourceList(dataSourceIndex))
            Dim r = Rows
            For i = 0 To r.Count - 1
                If KeyOf(r(i)) Is k Then Return i
            Next
            Return GridControl.InvalidRowHandle
        End Function

        Public Function GetListSourceRowCellValue(listSourceRowIndex As Integer, fieldName As String) As Object
            If _sourceList Is Nothing OrElse listSourceRowIndex < 0 OrElse listSourceRowIndex >= _sourceList.Count Then Return Nothing
            Return GetValue(_sourceList(listSourceRowIndex), fieldName)
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            SetValue(rowHandle, Columns(fieldName), fieldName, value)
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            If column Is Nothing Then Return
            SetValue(rowHandle, column, column.FieldName, value)
        End Sub

        Public Sub SetFocusedRowCellValue(fieldName As String, value As Object)
            SetRowCellValue(_focusedRow, fieldName, value)
        End Sub

        Public Sub SetFocusedRowCellValue(column As GridColumn, value As Object)
            SetRowCellValue(_focusedRow, column, value)
        End Sub

        ''' <summary>Writes a value into the data row (converted to the field's type) and raises CellValueChanged.</summary>
        Private Sub SetValue(rowHandle As Integer, column As GridColumn, fieldName As String, value As Object)
            Dim row = GetRow(rowHandle)
            If row Is Nothing OrElse String.IsNullOrEmpty(fieldName) Then Return
            Dim drv = TryCast(row, DataRowView)
            If drv IsNot Nothing Then
                Dim dr = drv.Row
                If Not dr.Table.Columns.Contains(fieldName) Then Return
                dr(fieldName) = ToFieldType(value, dr.Table.Columns(fieldName).DataType)
            Else
                Dim p = TypeDescriptor.GetProperties(row).Find(fieldName, True)
                If p Is Nothing OrElse p.IsReadOnly Then Return
                Dim v = ToFieldType(value, p.PropertyType)
                p.SetValue(row, If(IsDBNull(v), Nothing, v))
                Dim ri = IndexOfHandle(rowHandle)
                If _surface IsNot Nothing AndAlso ri >= 0 AndAlso ri < _surface.RowCount Then _surface.InvalidateRow(ri)
            End If
            ' The handle may have moved if the data is sorted on this field.
            Dim nowHandle = rowHandle
            If GetRow(rowHandle) IsNot row Then
                For i = 0 To DataRowCount - 1
                    If Rows(i) Is row OrElse KeyOf(Rows(i)) Is KeyOf(row) Then nowHandle = i : Exit For
                Next
            End If
            Dim stored = GetValue(row, fieldName)
            If _editor IsNot Nothing AndAlso _editorRow = rowHandle AndAlso column IsNot Nothing AndAlso column Is _editorColumn Then
                _settingEditor = True
                Try
                    _editor.EditValue = stored
                Finally
                    _settingEditor = False
                End Try
                _editorModified = False
            End If
            If column IsNot Nothing Then RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(nowHandle, column, stored))
            If GridControl IsNot Nothing Then GridControl.FooterPanel.Invalidate()
        End Sub

        Private Shared Function ToFieldType(value As Object, t As Type) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return DBNull.Value
            If t Is GetType(Object) OrElse t.IsInstanceOfType(value) Then Return value
            Dim u = If(Nullable.GetUnderlyingType(t), t)
            Try
                If TypeOf value Is String Then
                    Dim s = CStr(value).Trim
                    If u Is GetType(String) Then Return value
                    If s = "" Then Return DBNull.Value
                    If u Is GetType(DateTime) Then Return DateTime.Parse(s, CultureInfo.CurrentCulture)
                    If u Is GetType(Boolean) Then Return s = "1" OrElse s.Equals("true", StringComparison.OrdinalIgnoreCase) OrElse s.Equals("E", StringComparison.OrdinalIgnoreCase)
                    If u.IsPrimitive OrElse u Is GetType(Decimal) Then Return Convert.ChangeType(Decimal.Parse(s, NumberStyles.Any, CultureInfo.CurrentCulture), u, CultureInfo.CurrentCulture)
                End If
                If u Is GetType(String) Then Return value.ToString
                Return Convert.ChangeType(value, u, CultureInfo.CurrentCulture)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Return DBNull.Value
            End Try
        End Function

        ''' <summary>Adds a blank row to the data and focuses it.</summary>
        Public Sub AddNewRow()
            CloseEditor()
            Dim added As Object = Nothing
            If _table IsNot Nothing Then
                Dim r = _table.NewRow()
                _table.Rows.Add(r)
                added = r
            ElseIf _list IsNot Nothing Then
                If TypeOf _list Is IBindingList AndAlso CType(_list, IBindingList).AllowNew Then
                    added = CType(_list, IBindingList).AddNew()
                    If TypeOf added Is IEditableObject Then CType(added, IEditableObject).EndEdit()
                Else
                    added = Activator.CreateInstance(ListBindingHelper.GetListItemType(_list))
                    _list.Add(added)
                End If
                SyncRows()
            End If
            If added Is Nothing Then Return
            Dim h = -1
            For i = DataRowCount - 1 To 0 Step -1
                If KeyOf(Rows(i)) Is added OrElse Rows(i) Is added Then h = i : Exit For
            Next
            If h < 0 Then Return
            SetFocus(h, _focusedColumn, False, _focusedRow)
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            Dim row = GetRow(rowHandle)
            If row Is Nothing Then Return
            HideEditor()
            Dim drv = TryCast(row, DataRowView)
            If drv IsNot Nothing Then
                drv.Delete()
            Else
                _list.RemoveAt(rowHandle)
                If Not TypeOf _list Is IBindingList Then SyncRows()
            End If
            RaiseEvent RowDeleted(Me, New DevExpress.Data.RowDeletedEventArgs)
        End Sub

        Public Function UpdateCurrentRow() As Boolean
            ' Only posts and closes the cell editor: there is no row validation step or
            ' ValidateRow event here, so it always returns True.
            Return CloseEditor()
        End Function

#End Region

#Region "Focus and selection"

        Public Property FocusedRowHandle As Integer
            Get
                Return _focusedRow
            End Get
            Set(value As Integer)
                If value = _focusedRow Then Return
                ' A negative handle other than InvalidRowHandle, such as a group row's -1, is
                ' clamped to row 0, so group rows cannot take the focus here as they can in
                ' DevExpress.
                If value <> GridControl.InvalidRowHandle AndAlso Not IsValidRowHandle(value) Then
                    If DataRowCount = 0 Then Return
                    value = If(value < 0, 0, DataRowCount - 1)
                    If value = _focusedRow Then Return
                End If
                SetFocus(value, If(_focusedColumn, FirstFocusable()), False, _focusedRow)
            End Set
        End Property

        Public Property FocusedColumn As GridColumn
            Get
                Return _focusedColumn
            End Get
            Set(value As GridColumn)
                If value Is _focusedColumn Then Return
                SetFocus(_focusedRow, value, False, _focusedRow)
            End Set
        End Property

        Private Function FirstFocusable() As GridColumn
            Return If(_surface Is Nothing, VisibleColumns, _shown).FirstOrDefault(Function(c) c.OptionsColumn.AllowFocus)
        End Function

        ''' <summary>Moves the focus and raises the focus events for what changed.</summary>
        Private Sub SetFocus(rowHandle As Integer, column As GridColumn, fromSurface As Boolean, prevRow As Integer)
            If _editor IsNot Nothing AndAlso (rowHandle <> _editorRow OrElse column IsNot _editorColumn) Then CloseEditor()
            Dim prevColumn = _focusedColumn
            _focusedRow = rowHandle
            _focusedColumn = column
            If Not fromSurface Then SyncCurrentCell()
            If prevRow <> rowHandle Then
                RaiseEvent SelectionChanged(Me, New DevExpress.Data.SelectionChangedEventArgs)
            End If
            Dim obj = GetRow(rowHandle)
            If prevRow <> rowHandle OrElse obj IsNot _focusedObject Then
                _focusedObject = obj
                RaiseEvent FocusedRowObjectChanged(Me, New FocusedRowObjectChangedEventArgs)
            End If
            If prevColumn IsNot column Then RaiseEvent FocusedColumnChanged(Me, New FocusedColumnChangedEventArgs(column))
            If _surface IsNot Nothing Then _surface.Invalidate()
        End Sub

        Private Sub SyncCurrentCell()
            If _surface Is Nothing Then Return
            _sync += 1
            Try
                Dim ci = _shown.IndexOf(_focusedColumn)
                If ci < 0 AndAlso _shown.Count > 0 Then ci = 0
                Dim ri = IndexOfHandle(_focusedRow)
                If ri >= 0 AndAlso ri < _surface.RowCount AndAlso ci >= 0 AndAlso ci < _surface.ColumnCount Then
                    Dim cell = _surface.Rows(ri).Cells(ci)
                    If _surface.CurrentCell IsNot cell Then _surface.CurrentCell = cell
                ElseIf _surface.CurrentCell IsNot Nothing AndAlso ri < 0 Then
                    _surface.CurrentCell = Nothing
                End If
            Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is ArgumentException
            Finally
                _sync -= 1
            End Try
        End Sub

        Private Sub Surface_CurrentCellChanged(sender As Object, e As EventArgs)
            If _sync > 0 Then Return
            Dim cc = _surface.CurrentCell
            If cc Is Nothing OrElse cc.ColumnIndex < 0 OrElse cc.ColumnIndex >= _shown.Count Then Return
            Dim col = _shown(cc.ColumnIndex)
            Dim h = HandleAt(cc.RowIndex)
            If h = _focusedRow AndAlso col Is _focusedColumn Then Return
            ' Only the user moves the focus through the surface; other moves of its current cell are undone.
            If Not _surface.InInput Then
                SyncCurrentCell()
                Return
            End If
            SetFocus(h, col, True, _focusedRow)
        End Sub

        Private Sub MoveBy(delta As Integer)
            FocusedRowHandle = Math.Max(0, Math.Min(DataRowCount - 1, _focusedRow + delta))
        End Sub

        Private Sub MakeRowVisible(rowHandle As Integer)
            Dim i = IndexOfHandle(rowHandle)
            If _surface Is Nothing OrElse i < 0 OrElse i >= _surface.RowCount Then Return
            If Not _surface.Rows(i).Displayed Then
                Try
                    _surface.FirstDisplayedScrollingRowIndex = i
                Catch ex As InvalidOperationException
                End Try
            End If
        End Sub

        ''' <summary>The focus moves to the next focusable column, then on to the next row.</summary>
        Private Sub MoveNextCell(backward As Boolean)
            Dim focusable = _shown.Where(Function(c) c.OptionsColumn.AllowFocus).ToList()
            If focusable.Count = 0 OrElse Not IsValidRowHandle(_focusedRow) Then Return
            Dim i = focusable.IndexOf(_focusedColumn) + If(backward, -1, 1)
            Dim row = _focusedRow
            If i >= focusable.Count Then
                If row >= DataRowCount - 1 Then Return
                i = 0 : row += 1
            ElseIf i < 0 Then
                If row <= 0 Then Return
                i = focusable.Count - 1 : row -= 1
            End If
            SetFocus(row, focusable(i), False, _focusedRow)
            MakeRowVisible(row)
        End Sub

#End Region

#Region "Display"

        Private Function IsNumericColumn(c As GridColumn) As Boolean
            ' A column shown through an editor (lookup, button, date...) aligns as text, unless the editor is a calculator.
            If c.ColumnEdit IsNot Nothing AndAlso Not TypeOf c.ColumnEdit Is RepositoryItemCalcEdit AndAlso c.ColumnEdit.GetType() IsNot GetType(RepositoryItemTextEdit) Then Return False
            If c.DisplayFormat.FormatType = FormatType.Numeric Then Return True
            If _table IsNot Nothing AndAlso _table.Columns.Contains(c.FieldName) Then
                Dim t = _table.Columns(c.FieldName).DataType
                Return t Is GetType(Decimal) OrElse t Is GetType(Double) OrElse t Is GetType(Single) OrElse t Is GetType(Integer) OrElse t Is GetType(Long) OrElse t Is GetType(Short)
            End If
            Return False
        End Function

        Private Shared Function ToContentAlignment(h As HorzAlignment, def As DataGridViewContentAlignment) As DataGridViewContentAlignment
            Select Case h
                Case HorzAlignment.Near : Return DataGridViewContentAlignment.MiddleLeft
                Case HorzAlignment.Center : Return DataGridViewContentAlignment.MiddleCenter
                Case HorzAlignment.Far : Return DataGridViewContentAlignment.MiddleRight
                Case Else : Return def
            End Select
        End Function

        Private Function IsCheckItem(item As RepositoryItem) As Boolean
            Return TypeOf item Is RepositoryItemCheckEdit
        End Function

        Private Function IsPictureItem(item As RepositoryItem) As Boolean
            Return TypeOf item Is RepositoryItemPictureEdit
        End Function

        ''' <summary>The text of a cell: the editor's text for a ColumnEdit column, else the value by DisplayFormat;
        ''' CustomColumnDisplayText gets the last word.</summary>
        Private Function GetDisplayText(rowHandle As Integer, column As GridColumn) As String
            Dim value = GetRowCellValue(rowHandle, column)
            Dim text As String
            Dim item = column.ColumnEdit
            If item IsNot Nothing AndAlso Not IsCheckItem(item) AndAlso Not IsPictureItem(item) Then
                text = EditorText(item, value)
            ElseIf item IsNot Nothing Then
                text = ""
            Else
                text = FormatValue(value, column.DisplayFormat)
            End If
            If CustomColumnDisplayTextEvent IsNot Nothing Then
                Dim e As New CustomColumnDisplayTextEventArgs(column, value, text, GetDataSourceRowIndex(rowHandle))
                RaiseEvent CustomColumnDisplayText(Me, e)
                text = e.DisplayText
            End If
            Return If(text, "")
        End Function

        Private Shared Function FormatValue(value As Object, f As FormatInfo) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If f.FormatType <> FormatType.None AndAlso f.FormatString <> "" Then Return f.GetDisplayText(value)
            If TypeOf value Is DateTime Then
                Dim d = CDate(value)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("d"), d.ToString("g"))
            End If
            If TypeOf value Is Byte() Then Return ""
            Return value.ToString
        End Function

        ''' <summary>What the column's editor shows for a value.</summary>
        Private Shared Function EditorText(item As RepositoryItem, value As Object) As String
            Return item.GetDisplayText(value)
        End Function

        Private Shared Function EditorChecked(item As RepositoryItem, value As Object) As CheckState
            Return If(CType(item, RepositoryItemCheckEdit).IsChecked(value), CheckState.Checked, CheckState.Unchecked)
        End Function

        Private Sub Surface_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.ColumnIndex >= _shown.Count OrElse Not IsValidRowHandle(HandleAt(e.RowIndex)) Then Return
            e.Value = GetDisplayText(HandleAt(e.RowIndex), _shown(e.ColumnIndex))
        End Sub

        ''' <summary>Colours of a cell: row appearance, even/odd rows, RowStyle, the column's cell appearance, RowCellStyle.</summary>
        Private Sub Surface_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.ColumnIndex >= _shown.Count OrElse Not IsValidRowHandle(HandleAt(e.RowIndex)) Then Return
            Dim h = HandleAt(e.RowIndex)
            Dim col = _shown(e.ColumnIndex)
            Dim st = e.CellStyle
            ApplyAppearance(st, Appearance.Row)
            If OptionsView.EnableAppearanceEvenRow AndAlso h Mod 2 = 0 Then ApplyAppearance(st, Appearance.EvenRow)
            If OptionsView.EnableAppearanceOddRow AndAlso h Mod 2 = 1 Then ApplyAppearance(st, Appearance.OddRow)
            If RowStyleEvent IsNot Nothing Then
                Dim ra As New RowStyleEventArgs(h, New AppearanceObject)
                RaiseEvent RowStyle(Me, ra)
                ApplyAppearance(st, ra.Appearance)
            End If
            If RowCellStyleEvent IsNot Nothing Then
                Dim ca As New RowCellStyleEventArgs(h, col, GetRowCellValue(h, col), New AppearanceObject)
                RaiseEvent RowCellStyle(Me, ca)
                ApplyAppearance(st, ca.Appearance)
            End If
            Dim focusedRowAp = Appearance.FocusedRow
            If OptionsSelection.EnableAppearanceFocusedRow Then
                st.SelectionBackColor = If(focusedRowAp.Options.UseBackColor AndAlso Not focusedRowAp.BackColor.IsEmpty, focusedRowAp.BackColor, SystemColors.Highlight)
                st.SelectionForeColor = If(focusedRowAp.Options.UseForeColor AndAlso Not focusedRowAp.ForeColor.IsEmpty, focusedRowAp.ForeColor, SystemColors.HighlightText)
            Else
                st.SelectionBackColor = st.BackColor
                st.SelectionForeColor = st.ForeColor
            End If
            If OptionsSelection.EnableAppearanceFocusedCell AndAlso h = _focusedRow AndAlso col Is _focusedColumn AndAlso FocusRectStyle = DrawFocusRectStyle.CellFocus Then
                st.SelectionBackColor = ControlPaint.Light(st.SelectionBackColor, 1.2F)
                st.SelectionForeColor = SystemColors.ControlText
            End If
        End Sub

        Private Shared Sub ApplyAppearance(st As DataGridViewCellStyle, ap As AppearanceObject)
            If ap Is Nothing Then Return
            If ap.Options.UseBackColor AndAlso Not ap.BackColor.IsEmpty Then st.BackColor = ap.BackColor
            If ap.Options.UseForeColor AndAlso Not ap.ForeColor.IsEmpty Then st.ForeColor = ap.ForeColor
            If ap.Options.UseFont AndAlso ap.Font IsNot Nothing Then st.Font = ap.Font
            If ap.TextOptions.HAlignment <> HorzAlignment.Default Then st.Alignment = ToContentAlignment(ap.TextOptions.HAlignment, st.Alignment)
        End Sub

        Private Sub Surface_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex = -1 Then
                PaintIndicator(e)
            ElseIf e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso HandleAt(e.RowIndex) < 0 Then
                Dim ap = Appearance.GroupRow
                Using b As New SolidBrush(If(ap.Options.UseBackColor AndAlso Not ap.BackColor.IsEmpty, ap.BackColor, SystemColors.ControlLight))
                    e.Graphics.FillRectangle(b, e.CellBounds)
                End Using
                e.Handled = True
            ElseIf e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso e.ColumnIndex < _shown.Count AndAlso IsValidRowHandle(HandleAt(e.RowIndex)) Then
                PaintCell(e)
            End If
        End Sub

        Private Sub PaintIndicator(e As DataGridViewCellPaintingEventArgs)
            Dim info As New IndicatorObjectInfoArgs With {.IsRowIndicator = True}
            Dim ap As New AppearanceObject
            Dim args As New RowIndicatorCustomDrawEventArgs(e.Graphics, e.CellBounds, ap, Nothing, HandleAt(e.RowIndex), info)
            RaiseEvent CustomDrawRowIndicator(Me, args)
            If args.Handled Then
                e.Handled = True
                Return
            End If
            e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border)
            Dim r = e.CellBounds
            If HandleAt(e.RowIndex) = _focusedRow Then
                Dim cy = r.Top + r.Height \ 2
                e.Graphics.FillPolygon(Brushes.Black, New Point() {New Point(r.Left + 4, cy - 4), New Point(r.Left + 8, cy), New Point(r.Left + 4, cy + 4)})
            End If
            If Not String.IsNullOrEmpty(info.DisplayText) Then
                Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine
                Select Case ap.TextOptions.HAlignment
                    Case HorzAlignment.Near : flags = flags Or TextFormatFlags.Left
                    Case HorzAlignment.Center : flags = flags Or TextFormatFlags.HorizontalCenter
                    Case Else : flags = flags Or TextFormatFlags.Right
                End Select
                Dim tr = New Rectangle(r.Left + 10, r.Top, r.Width - 12, r.Height)
                TextRenderer.DrawText(e.Graphics, info.DisplayText, If(ap.Font, _surface.Font), tr, If(ap.ForeColor.IsEmpty, SystemColors.ControlText, ap.ForeColor), flags)
            End If
            e.Handled = True
        End Sub

        Private Sub PaintCell(e As DataGridViewCellPaintingEventArgs)
            Dim col = _shown(e.ColumnIndex)
            Dim h = HandleAt(e.RowIndex)
            Dim item = col.ColumnEdit
            Dim special = item IsNot Nothing AndAlso (IsCheckItem(item) OrElse IsPictureItem(item))
            Dim drawDefault As Action =
                Sub()
                    If special Then
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.SelectionBackground)
                        PaintSpecial(e.Graphics, e.CellBounds, item, GetRowCellValue(h, col))
                    Else
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                    End If
                End Sub
            If CustomDrawCellEvent IsNot Nothing Then
                ' e.Appearance is a fresh AppearanceObject that is never read back, so colours a
                ' handler sets on it change nothing here, unlike DevExpress, where DefaultDraw
                ' paints with them.
                Dim args As New RowCellCustomDrawEventArgs(e.Graphics, e.CellBounds, New AppearanceObject, drawDefault, h, col, GetRowCellValue(h, col), CStr(If(e.FormattedValue, "")))
                RaiseEvent CustomDrawCell(Me, args)
                If args.Handled Then
                    e.Handled = True
                    Return
                End If
            End If
            If special Then
                drawDefault()
                e.Handled = True
            End If
        End Sub

        Private Sub PaintSpecial(g As Graphics, r As Rectangle, item As RepositoryItem, value As Object)
            If IsCheckItem(item) Then
                Dim st = EditorChecked(item, value)
                Dim box As New Rectangle(r.Left + (r.Width - 13) \ 2, r.Top + (r.Height - 13) \ 2, 13, 13)
                ControlPaint.DrawCheckBox(g, box, If(st = CheckState.Checked, ButtonState.Checked, If(st = CheckState.Indeterminate, ButtonState.Checked Or ButtonState.Inactive, ButtonState.Normal)) Or ButtonState.Flat)
            ElseIf IsPictureItem(item) Then
                Dim img As Image = TryCast(value, Image)
                If img Is Nothing AndAlso TypeOf value Is Byte() AndAlso CType(value, Byte()).Length > 0 Then
                    Try
                        img = Image.FromStream(New MemoryStream(CType(value, Byte())))
                    Catch ex As ArgumentException
                    End Try
                End If
                If img IsNot Nothing Then
                    Dim k = Math.Min(1.0, Math.Min((r.Width - 2) / img.Width, (r.Height - 2) / img.Height))
                    Dim w = CInt(img.Width * k), hh = CInt(img.Height * k)
                    g.DrawImage(img, New Rectangle(r.Left + (r.Width - w) \ 2, r.Top + (r.Height - hh) \ 2, w, hh))
                End If
            End If
        End Sub

        Private Sub Surface_Scroll(sender As Object, e As EventArgs)
            LayoutFilterRow()
            PlaceEditor()
            If GridControl IsNot Nothing Then GridControl.FooterPanel.Invalidate()
        End Sub

        Private Sub Surface_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs)
            LayoutFilterRow()
            PlaceEditor()
            GridControl.FooterPanel.Invalidate()
            If _sync > 0 Then Return
            Dim i = e.Column.Index
            If i < 0 OrElse i >= _shown.Count OrElse e.Column.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill Then Return
            _sync += 1
            Try
                _shown(i).Width = e.Column.Width
            Finally
                _sync -= 1
            End Try
        End Sub

        Private Sub Surface_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.Button <> MouseButtons.Left OrElse e.ColumnIndex < 0 OrElse e.ColumnIndex >= _shown.Count Then Return
            Dim col = _shown(e.ColumnIndex)
            If Not OptionsCustomization.AllowSort Then Return
            ' A click always leaves exactly one sort column, toggling its direction; there is no
            ' Shift-click to add columns or Ctrl-click to clear the sort as in DevExpress.
            SetSortOrder(col, If(col Is _sortColumn AndAlso _sortOrder = DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Data.ColumnSortOrder.Descending, DevExpress.Data.ColumnSortOrder.Ascending))
        End Sub

        Public Sub BestFitColumns()
            For Each c In VisibleColumns
                BestFitColumn(c)
            Next
        End Sub

        ''' <summary>Widens a column to its caption and the text of its rows.</summary>
        Private Sub BestFitColumn(column As GridColumn)
            Dim font = If(_surface Is Nothing, Control.DefaultFont, _surface.Font)
            Dim hfont = If(Appearance.HeaderPanel.Options.UseFont AndAlso Appearance.HeaderPanel.Font IsNot Nothing, Appearance.HeaderPanel.Font, font)
            Dim w = TextRenderer.MeasureText(column.GetCaption(), hfont).Width + 20
            ' Only the first 1000 rows are measured whatever the options, where DevExpress lets
            ' OptionsView.BestFitMaxRowCount set the limit.
            For h = 0 To Math.Min(DataRowCount, 1000) - 1
                w = Math.Max(w, TextRenderer.MeasureText(GetDisplayText(h, column), font).Width + 10)
            Next
            column.Width = w
        End Sub

#End Region

#Region "Footer"

        ''' <summary>Works out a summary item (count or sum) over the shown rows.</summary>
        Private Function GetSummaryValue(item As GridSummaryItem, column As GridColumn) As Object
            Dim n = DataRowCount
            If item.SummaryType = DevExpress.Data.SummaryItemType.Count Then Return n
            Dim field = If(item.FieldName <> "", item.FieldName, column.FieldName)
            Dim sum As Decimal = 0
            For h = 0 To n - 1
                Dim d As Decimal
                If TryDecimal(GetRowCellValue(h, field), d) Then sum += d
            Next
            Return sum
        End Function

        Private Shared Function TryDecimal(v As Object, ByRef d As Decimal) As Boolean
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            If TypeOf v Is String Then Return Decimal.TryParse(CStr(v), NumberStyles.Any, CultureInfo.CurrentCulture, d)
            Try
                d = Convert.ToDecimal(v, CultureInfo.CurrentCulture)
                Return True
            Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                Return False
            End Try
        End Function

        ''' <summary>The footer text of a column: its summary items' texts.</summary>
        Private Function GetColumnSummaryText(column As GridColumn) As String
            Dim parts As New List(Of String)
            For Each item In column.Summary
                parts.Add(item.GetDisplayText(GetSummaryValue(item, column)))
            Next
            Return String.Join("  ", parts)
        End Function

        Private Sub Footer_Paint(sender As Object, e As PaintEventArgs)
            If _surface Is Nothing Then Return
            Dim footer = GridControl.FooterPanel
            Dim font = _surface.Font
            Dim fore = SystemColors.ControlText
            For i = 0 To Math.Min(_shown.Count, _surface.ColumnCount) - 1
                Dim col = _shown(i)
                If col.Summary.Count = 0 Then Continue For
                Dim r = _surface.GetColumnDisplayRectangle(i, False)
                If r.Width <= 0 Then Continue For
                Dim box As New Rectangle(r.Left + 1, 2, r.Width - 3, footer.Height - 5)
                Dim text = GetColumnSummaryText(col)
                If text = "" Then Continue For
                ControlPaint.DrawBorder3D(e.Graphics, box, Border3DStyle.SunkenOuter)
                Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis Or If(IsNumericColumn(col), TextFormatFlags.Right, TextFormatFlags.Left)
                TextRenderer.DrawText(e.Graphics, text, font, Rectangle.Inflate(box, -2, 0), fore, flags)
            Next
        End Sub

#End Region

#Region "Sort and filter"

        Private Function GetSortOrder(column As GridColumn) As DevExpress.Data.ColumnSortOrder
            Return If(column Is _sortColumn, _sortOrder, DevExpress.Data.ColumnSortOrder.None)
        End Function

        Private Sub SetSortOrder(column As GridColumn, order As DevExpress.Data.ColumnSortOrder)
            If order = DevExpress.Data.ColumnSortOrder.None Then
                If column IsNot _sortColumn Then Return
                _sortColumn = Nothing
            Else
                _sortColumn = column
            End If
            _sortOrder = order
            ApplySort()
            RebuildColumns()
        End Sub

        ''' <summary>
        ''' Only the first SortInfo entry becomes the sort column; later entries sort nothing unless
        ''' they fall within GroupCount, whereas DevExpress sorts by every entry.
        ''' </summary>
        Friend Overrides Sub OnSortChanged()
            Dim first = SortInfo.FirstOrDefault()
            _sortColumn = If(first Is Nothing, Nothing, first.Column)
            _sortOrder = If(first Is Nothing, DevExpress.Data.ColumnSortOrder.None, first.SortOrder)
            If _surface IsNot Nothing AndAlso Not IsInitializing Then
                ApplySort()
                RebuildColumns()
            End If
        End Sub

        Private Sub ApplySort()
            If _dv Is Nothing Then Return
            Dim focused = GetRow(_focusedRow)
            Dim keys As New List(Of String)
            For Each gi In SortInfo.Take(_groupCount)
                If gi.Column IsNot Nothing AndAlso _table.Columns.Contains(gi.Column.FieldName) Then keys.Add(FieldRef(gi.Column.FieldName) & If(gi.SortOrder = DevExpress.Data.ColumnSortOrder.Descending, " DESC", " ASC"))
            Next
            If _sortColumn IsNot Nothing AndAlso _sortOrder <> DevExpress.Data.ColumnSortOrder.None AndAlso _table.Columns.Contains(_sortColumn.FieldName) Then
                keys.Add(FieldRef(_sortColumn.FieldName) & If(_sortOrder = DevExpress.Data.ColumnSortOrder.Descending, " DESC", " ASC"))
            End If
            Dim s = String.Join(", ", keys.Distinct())
            If _dv.Sort <> s Then
                _sync += 1
                Try
                    _dv.Sort = s
                Finally
                    _sync -= 1
                End Try
                RefocusRow(focused)
            End If
        End Sub

        ''' <summary>After a sort or filter, keeps the focus on the same data row where it is still shown.</summary>
        Private Sub RefocusRow(row As Object)
            Dim h = GridControl.InvalidRowHandle
            If row IsNot Nothing Then
                For i = 0 To DataRowCount - 1
                    If KeyOf(Rows(i)) Is KeyOf(row) Then h = i : Exit For
                Next
            End If
            If h < 0 AndAlso DataRowCount > 0 Then h = 0
            If _surface IsNot Nothing Then
                _sync += 1
                Try
                    BuildDisplay()
                    Dim want = If(_surface.ColumnCount = 0, 0, DisplayCount)
                    If _surface.RowCount <> want Then _surface.RowCount = want
                Catch ex As InvalidOperationException
                Finally
                    _sync -= 1
                End Try
            End If
            SetFocus(h, _focusedColumn, False, _focusedRow)
            InvalidateAll()
        End Sub

        Private Shared Function FieldRef(field As String) As String
            Return "[" & field.Replace("\", "\\").Replace("]", "\]") & "]"
        End Function

        Private Shared Function LikeText(s As String) As String
            Dim b As New System.Text.StringBuilder
            For Each ch In s
                Select Case ch
                    Case "'"c : b.Append("''")
                    Case "*"c, "%"c, "["c, "]"c : b.Append("[").Append(ch).Append("]")
                    Case Else : b.Append(ch)
                End Select
            Next
            Return b.ToString
        End Function

        ''' <summary>Filters the rows by the auto filter row value of a column (empty clears it).</summary>
        Public Sub SetAutoFilterValue(column As GridColumn, value As Object, condition As AutoFilterCondition)
            If column Is Nothing Then Return
            Dim s = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString)
            If s = "" OrElse _table Is Nothing OrElse Not _table.Columns.Contains(column.FieldName) Then
                _autoFilters.Remove(column)
                _autoFilterTexts.Remove(column)
            Else
                _autoFilterTexts(column) = s
                Dim f = FieldRef(column.FieldName)
                Select Case condition
                    Case AutoFilterCondition.Equals
                        _autoFilters(column) = "Convert(" & f & ", 'System.String') = '" & s.Replace("'", "''") & "'"
                    Case Else
                        _autoFilters(column) = "Convert(" & f & ", 'System.String') LIKE '" & LikeText(s) & "%'"
                End Select
            End If
            Dim i = _shown.IndexOf(column)
            If i >= 0 AndAlso i < _filterBoxes.Count AndAlso _filterBoxes(i).Text <> s Then
                _sync += 1
                _filterBoxes(i).Text = s
                _sync -= 1
            End If
            ApplyFilter()
        End Sub

        Public Sub ClearColumnsFilter()
            _autoFilters.Clear()
            _autoFilterTexts.Clear()
            _sync += 1
            For Each b In _filterBoxes
                b.Text = ""
            Next
            _sync -= 1
            ApplyFilter()
        End Sub

        Private Sub ApplyFindFilter(text As String)
            _findText = If(text, "")
            If _findBox IsNot Nothing AndAlso _findBox.Text <> _findText Then
                _sync += 1
                _findBox.Text = _findText
                _sync -= 1
            End If
            ApplyFilter()
        End Sub

        Public Sub ClearFindFilter()
            ApplyFindFilter("")
        End Sub

        Private Sub ShowFindPanel()
            _findVisible = True
            SyncOptions()
            If _findBox IsNot Nothing Then _findBox.Focus()
        End Sub

        Private Sub HideFindPanel()
            _findVisible = False
            ClearFindFilter()
            SyncOptions()
        End Sub

        ''' <summary>The filter in force: the designer's/caller's filter, the auto filter row and the find panel, joined by AND.</summary>
        Private Function BuildFilter() As String
            Dim parts As New List(Of String)
            If _baseFilter <> "" Then parts.Add("(" & _baseFilter & ")")
            For Each kv In _autoFilters
                parts.Add("(" & kv.Value & ")")
            Next
            If _findText.Trim <> "" AndAlso _table IsNot Nothing Then
                Dim ors = _shown.Where(Function(c) _table.Columns.Contains(c.FieldName)).Select(Function(c) "Convert(" & FieldRef(c.FieldName) & ", 'System.String') LIKE '%" & LikeText(_findText.Trim) & "%'").ToList()
                If ors.Count > 0 Then parts.Add("(" & String.Join(" OR ", ors) & ")")
            End If
            Return String.Join(" AND ", parts)
        End Function

        Private Sub ApplyFilter()
            If _dv Is Nothing Then Return
            Dim focused = GetRow(_focusedRow)
            Dim f = BuildFilter()
            If _dv.RowFilter = f Then Return
            _sync += 1
            Try
                _dv.RowFilter = f
            Catch ex As Exception When TypeOf ex Is EvaluateException OrElse TypeOf ex Is SyntaxErrorException
            Finally
                _sync -= 1
            End Try
            RefocusRow(focused)
        End Sub

        ''' <summary>One text box per shown column, over the column, typing filters the rows.</summary>
        Private Sub BuildFilterRow()
            If GridControl Is Nothing Then Return
            Dim panel = GridControl.FilterPanel
            For Each b In _filterBoxes
                panel.Controls.Remove(b)
                b.Dispose()
            Next
            _filterBoxes.Clear()
            For Each c In _shown
                Dim col = c
                Dim b As New TextBox With {.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
                If _autoFilterTexts.ContainsKey(col) Then b.Text = _autoFilterTexts(col)
                b.Enabled = col.OptionsFilter.AllowAutoFilter AndAlso col.OptionsFilter.AllowFilter
                AddHandler b.TextChanged, Sub()
                                              If _sync = 0 Then SetAutoFilterValue(col, b.Text, AutoFilterCondition.Default)
                                          End Sub
                _filterBoxes.Add(b)
                panel.Controls.Add(b)
            Next
            LayoutFilterRow()
        End Sub

        Private Sub LayoutFilterRow()
            If _surface Is Nothing OrElse _filterBoxes.Count = 0 Then Return
            For i = 0 To Math.Min(_filterBoxes.Count, _surface.ColumnCount) - 1
                Dim r = _surface.GetColumnDisplayRectangle(i, False)
                Dim b = _filterBoxes(i)
                b.Visible = r.Width > 0
                If r.Width > 0 Then b.SetBounds(r.Left, 0, r.Width, GridControl.FilterPanel.Height)
            Next
        End Sub

        Private Sub BuildFindPanel()
            Dim panel = GridControl.FindPanel
            Dim lbl As New Label With {.Text = "Bul:", .AutoSize = True, .Location = New Point(6, 8)}
            _findBox = New TextBox With {.Location = New Point(40, 4), .Width = 260}
            Dim clear As New Button With {.Text = "Temizle", .Location = New Point(306, 3), .AutoSize = True}
            Dim close As New Button With {.Text = "X", .Location = New Point(390, 3), .Width = 26}
            AddHandler _findBox.TextChanged, Sub()
                                                 If _sync = 0 Then ApplyFindFilter(_findBox.Text)
                                             End Sub
            AddHandler clear.Click, Sub() ClearFindFilter()
            AddHandler close.Click, Sub() HideFindPanel()
            panel.Controls.AddRange(New Control() {lbl, _findBox, clear, close})
        End Sub

#End Region

#Region "Editing"

        ''' <summary>True when the view, the column and its editor allow editing.</summary>
        Private Function CanEdit(column As GridColumn) As Boolean
            If column Is Nothing OrElse Not OptionsBehavior.Editable Then Return False
            Return column.OptionsColumn.AllowEdit AndAlso column.OptionsColumn.AllowFocus
        End Function

        ''' <summary>The value in the open cell editor (Nothing when no editor is open).</summary>
        Public ReadOnly Property EditingValue As Object
            Get
                Return If(_editor Is Nothing, Nothing, _editor.EditValue)
            End Get
        End Property

        Public Sub ShowEditor()
            OpenEditor(Nothing)
        End Sub

        ''' <summary>Lays the column's editor over the focused cell, with the cell's value.</summary>
        Private Sub OpenEditor(firstChar As String)
            If _editor IsNot Nothing OrElse _surface Is Nothing Then Return
            Dim h = _focusedRow
            Dim col = _focusedColumn
            If Not IsValidRowHandle(h) OrElse Not CanEdit(col) Then Return
            Dim ci = _shown.IndexOf(col)
            If ci < 0 OrElse IndexOfHandle(h) < 0 OrElse IndexOfHandle(h) >= _surface.RowCount Then Return
            MakeRowVisible(h)
            Dim item = col.ColumnEdit
            If item Is Nothing Then
                If _textItem Is Nothing Then _textItem = New RepositoryItemTextEdit
                item = _textItem
            End If
            Dim ed = item.CreateEditor()
            If ed Is Nothing Then Return
            _editorRow = h
            _editorColumn = col
            _settingEditor = True
            Try
                ed.EditValue = GetRowCellValue(h, col)
            Finally
                _settingEditor = False
            End Try
            _editorModified = False
            _editor = ed
            AddHandler ed.EditValueChanged, AddressOf Editor_EditValueChanged
            AddHandler ed.Leave, AddressOf Editor_Leave
            _surface.Controls.Add(ed)
            PlaceEditor()
            ed.Focus()
            If firstChar IsNot Nothing Then
                Dim tb = FindTextBox(ed)
                If tb IsNot Nothing Then
                    tb.Text = firstChar
                    tb.SelectionStart = tb.TextLength
                End If
            End If
        End Sub

        Private Shared Function FindTextBox(c As Control) As TextBoxBase
            If TypeOf c Is TextBoxBase Then Return CType(c, TextBoxBase)
            For Each child As Control In c.Controls
                Dim t = FindTextBox(child)
                If t IsNot Nothing Then Return t
            Next
            Return Nothing
        End Function

        Private Sub PlaceEditor()
            If _editor Is Nothing OrElse _surface Is Nothing Then Return
            Dim ci = _shown.IndexOf(_editorColumn)
            Dim ri = IndexOfHandle(_editorRow)
            If ci < 0 OrElse ri < 0 OrElse ri >= _surface.RowCount Then Return
            Dim r = _surface.GetCellDisplayRectangle(ci, ri, False)
            If r.Width <= 0 OrElse r.Height <= 0 Then
                _editor.Visible = False
            Else
                _editor.Bounds = r
                _editor.Visible = True
            End If
        End Sub

        Private Sub Editor_EditValueChanged(sender As Object, e As EventArgs)
            If _settingEditor OrElse _editor Is Nothing Then Return
            _editorModified = True
        End Sub

        Private Sub Editor_Leave(sender As Object, e As EventArgs)
            Dim ed = _editor
            If ed Is Nothing OrElse _surface Is Nothing OrElse Not _surface.IsHandleCreated Then Return
            _surface.BeginInvoke(New Action(Sub()
                                                If _editor Is ed AndAlso Not ed.ContainsFocus Then CloseEditor()
                                            End Sub))
        End Sub

        ''' <summary>Writes the editor's value to the cell if it was changed (raising CellValueChanged); the editor stays open.</summary>
        Public Function PostEditor() As Boolean
            ' Always returns True: no validation can reject the value here, unlike DevExpress,
            ' where ValidatingEditor can.
            If _editor Is Nothing OrElse Not _editorModified Then Return True
            _editorModified = False
            SetValue(_editorRow, _editorColumn, _editorColumn.FieldName, _editor.EditValue)
            Return True
        End Function

        Public Function CloseEditor() As Boolean
            If _editor Is Nothing Then Return True
            PostEditor()
            HideEditor()
            Return True
        End Function

        ''' <summary>Closes the cell editor without writing its value.</summary>
        Public Sub HideEditor()
            Dim ed = _editor
            If ed Is Nothing Then Return
            _editor = Nothing
            RemoveHandler ed.EditValueChanged, AddressOf Editor_EditValueChanged
            RemoveHandler ed.Leave, AddressOf Editor_Leave
            Dim hadFocus = ed.ContainsFocus
            If _surface IsNot Nothing Then
                _surface.Controls.Remove(ed)
                If hadFocus Then _surface.Focus()
                Dim ri = IndexOfHandle(_editorRow)
                If ri >= 0 AndAlso ri < _surface.RowCount Then _surface.InvalidateRow(ri)
            End If
            ed.Dispose()
        End Sub

        Private Sub Surface_CellClick(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.ColumnIndex >= _shown.Count Then Return
            ' The surface's current cell stands on the first column while the focused column is hidden: a click there focuses it.
            If HandleAt(e.RowIndex) = _focusedRow AndAlso _shown(e.ColumnIndex) IsNot _focusedColumn Then SetFocus(_focusedRow, _shown(e.ColumnIndex), True, _focusedRow)
            If HandleAt(e.RowIndex) = _focusedRow AndAlso _shown(e.ColumnIndex) Is _focusedColumn AndAlso CanEdit(_focusedColumn) Then
                ShowEditor()
                ' A click on a check cell ticks it at once.
                Dim ce = TryCast(_editor, CheckEdit)
                If ce IsNot Nothing AndAlso IsCheckItem(_focusedColumn.ColumnEdit) Then ce.Checked = Not ce.Checked
            End If
        End Sub

        Friend Sub OnSurfaceDoubleClick(e As EventArgs)
            GridControl.RaiseDoubleClick()
        End Sub

        ''' <summary>Keys pressed in the grid or its cell editor: the view's and the control's key events first, then
        ''' Enter/Tab/Escape/arrows for the editor and navigation. True when the key was used.</summary>
        Friend Function ProcessGridKey(keyData As Keys) As Boolean
            Dim e As New KeyEventArgs(keyData)
            If _editor IsNot Nothing Then
                GridControl.RaiseEditorKeyDown(e)
                If e.Handled Then Return True
                Select Case e.KeyCode
                    Case Keys.Enter
                        CloseEditor()
                        If OptionsNavigation.EnterMoveNextColumn Then MoveNextCell(False)
                        Return True
                    Case Keys.Escape
                        HideEditor()
                        Return True
                    Case Keys.Tab
                        CloseEditor()
                        MoveNextCell(e.Shift)
                        Return True
                    Case Keys.Up, Keys.Down
                        If e.Alt OrElse TypeOf FindTextBox(_editor) Is TextBoxBase AndAlso FindTextBox(_editor).Multiline Then Return False
                        CloseEditor()
                        MoveBy(If(e.KeyCode = Keys.Up, -1, 1))
                        Return True
                End Select
                Return False
            End If
            If e.KeyCode = Keys.Menu OrElse e.KeyCode = Keys.ShiftKey OrElse e.KeyCode = Keys.ControlKey Then Return False
            RaiseKeyDown(e)
            If Not e.Handled Then GridControl.RaiseKeyDown(e)
            If e.Handled Then Return True
            Select Case e.KeyCode
                Case Keys.Enter
                    If OptionsNavigation.EnterMoveNextColumn AndAlso CanEdit(_focusedColumn) Then
                        MoveNextCell(False)
                    ElseIf CanEdit(_focusedColumn) Then
                        ShowEditor()
                    End If
                    Return True
                Case Keys.F2
                    ShowEditor()
                    Return True
                Case Keys.F
                    If e.Control Then
                        ShowFindPanel()
                        Return True
                    End If
            End Select
            Return False
        End Function

        Friend Sub ProcessGridChar(e As KeyPressEventArgs)
            If e.Handled OrElse _editor IsNot Nothing OrElse Char.IsControl(e.KeyChar) OrElse Not CanEdit(_focusedColumn) Then Return
            OpenEditor(e.KeyChar.ToString)
            e.Handled = True
        End Sub

#End Region

#Region "Column chooser and layout"

        ''' <summary>A small window listing the columns that may be shown; ticking one shows it.</summary>
        Public Sub ShowCustomization()
            If _customization IsNot Nothing AndAlso Not _customization.IsDisposed Then
                _customization.Activate()
                Return
            End If
            Dim f As New Form With {.Text = "Kolonlar", .FormBorderStyle = FormBorderStyle.SizableToolWindow, .ShowInTaskbar = False,
                .StartPosition = FormStartPosition.Manual, .Size = New Size(220, 300)}
            If CustomizationFormBounds.Width > 0 Then
                f.Bounds = CustomizationFormBounds
            ElseIf GridControl IsNot Nothing Then
                f.Location = GridControl.PointToScreen(New Point(Math.Max(0, GridControl.Width - f.Width), 0))
            End If
            ' Every column allowed in the form is listed with a tick for its visibility, while
            ' DevExpress's Customization Form lists only hidden columns, to be dragged onto the
            ' header.
            Dim list As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True, .IntegralHeight = False}
            Dim cols = Columns.Where(Function(c) c.OptionsColumn.ShowInCustomizationForm).ToList()
            For Each c In cols
                list.Items.Add(c, c.Visible)
            Next
            AddHandler list.ItemCheck, Sub(s, e) cols(e.Index).Visible = (e.NewValue = CheckState.Checked)
            f.Controls.Add(list)
            AddHandler f.FormClosed, Sub()
                                         CustomizationFormBounds = f.Bounds
                                         _customization = Nothing
                                     End Sub
            _customization = f
            Dim owner = If(GridControl Is Nothing, Nothing, GridControl.FindForm())
            If owner IsNot Nothing Then f.Show(owner) Else f.Show()
        End Sub

        ''' <summary>Writes the columns' order, visibility, width and sort as XML.</summary>
        Public Overrides Sub SaveLayoutToStream(stream As Stream)
            Dim settings As New XmlWriterSettings With {.Indent = True}
            Using w = XmlWriter.Create(stream, settings)
                w.WriteStartElement("GridLayout")
                For Each c In Columns
                    w.WriteStartElement("Column")
                    w.WriteAttributeString("Name", c.Name)
                    w.WriteAttributeString("FieldName", c.FieldName)
                    w.WriteAttributeString("Visible", c.Visible.ToString)
                    w.WriteAttributeString("VisibleIndex", c.VisibleIndex.ToString(CultureInfo.InvariantCulture))
                    w.WriteAttributeString("Width", c.Width.ToString(CultureInfo.InvariantCulture))
                    w.WriteAttributeString("SortOrder", GetSortOrder(c).ToString)
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            End Using
        End Sub

        ''' <summary>Reads back what SaveLayoutToStream wrote; columns are matched by Name, then FieldName.</summary>
        Public Overrides Sub RestoreLayoutFromStream(stream As Stream)
            ' The XML shape is not DevExpress's layout format, so a layout saved by DevExpress has
            ' no /GridLayout/Column nodes and restores nothing here.
            Dim doc As New XmlDocument
            Try
                doc.Load(stream)
            Catch ex As XmlException
                Return
            End Try
            BeginInit()
            Try
                For Each n As XmlElement In doc.SelectNodes("/GridLayout/Column")
                    Dim c = Columns.ColumnByName(n.GetAttribute("Name"))
                    If c Is Nothing OrElse n.GetAttribute("Name") = "" Then c = Columns(n.GetAttribute("FieldName"))
                    If c Is Nothing Then Continue For
                    Dim w, vi As Integer
                    If Integer.TryParse(n.GetAttribute("Width"), NumberStyles.Integer, CultureInfo.InvariantCulture, w) Then c.Width = w
                    If Integer.TryParse(n.GetAttribute("VisibleIndex"), NumberStyles.Integer, CultureInfo.InvariantCulture, vi) Then c.VisibleIndex = vi
                    Dim so As DevExpress.Data.ColumnSortOrder
                    If [Enum].TryParse(n.GetAttribute("SortOrder"), so) AndAlso so <> DevExpress.Data.ColumnSortOrder.None Then
                        _sortColumn = c
                        _sortOrder = so
                    End If
                Next
            Finally
                EndInit()
            End Try
            ApplySort()
            RebuildColumns()
        End Sub

#End Region

    End Class

End Namespace
