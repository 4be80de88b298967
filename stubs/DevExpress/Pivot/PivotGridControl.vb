' Stand-in for the DevExpress WinForms pivot grid (DevExpress.XtraPivotGrid): its DataSource summed by row, column and data fields.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Globalization

Namespace DevExpress.XtraPivotGrid

    ''' <summary>
    ''' Imitates the DevExpress pivot grid with a panel that holds a field strip and a read-only
    ''' DataGridView. Any change to the fields or the data source rebuilds a DataTable: source rows
    ''' are grouped by the text of their row-field and column-field values, and each cell gets a row
    ''' count or a decimal sum, with grand totals added. BeginInit and EndInit hold off rebuilding
    ''' until setup ends.
    ''' </summary>
    Public Enum PivotArea
        RowArea = 0
        ColumnArea = 1
        FilterArea = 2
        DataArea = 3
    End Enum

    ''' <summary>A field of the pivot: the data field FieldName placed in an area; data fields are summed.</summary>
    Public Class PivotGridField
        Inherits Component

        Private _areaIndex As Integer
        Private _visible As Boolean = True

        Public Property Name As String = ""
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Area As PivotArea = PivotArea.FilterArea

        ''' <summary>Place within the area; -1 hides the field.</summary>
        Public Property AreaIndex As Integer
            Get
                Return If(_visible, _areaIndex, -1)
            End Get
            Set(value As Integer)
                _areaIndex = Math.Max(value, 0)
                _visible = value >= 0
            End Set
        End Property

        ''' <summary>
        ''' Visible is Friend here, so outside code can hide or show a field only through AreaIndex,
        ''' where -1 hides it; in DevExpress, PivotGridField.Visible is public.
        ''' </summary>
        Friend Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
            End Set
        End Property

        Public Function GetCaption() As String
            Return If(Caption <> "", Caption, FieldName)
        End Function

        Public Overrides Function ToString() As String
            Return GetCaption()
        End Function
    End Class

    Public Class PivotGridFieldCollection
        Inherits Collection(Of PivotGridField)

        Private ReadOnly _owner As PivotGridControl

        Public Sub New(owner As PivotGridControl)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As PivotGridField)
            MyBase.InsertItem(index, item)
            _owner.RefreshData()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            _owner.RefreshData()
        End Sub
    End Class

    ''' <summary>
    ''' Shows its DataSource (a DataTable, DataView or list of rows) pivoted: one line per combination of the row fields,
    ''' one column per combination of the column fields and data field, each cell the summary of the data field, with
    ''' grand totals. The strip at the top holds the fields by area; clicking a field moves it to another area.
    ''' </summary>
    Public Class PivotGridControl
        Inherits Panel
        Implements ISupportInitialize

        Private _dataSource As Object
        Private _initializing As Boolean
        Private ReadOnly _countColumns As New HashSet(Of String)
        Private ReadOnly _strip As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .WrapContents = True, .Padding = New Padding(2)}
        Private ReadOnly _grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .BackgroundColor = SystemColors.Window,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells}

        Public Sub New()
            Fields = New PivotGridFieldCollection(Me)
            Controls.Add(_grid)
            Controls.Add(_strip)
            AddHandler _grid.CellFormatting, Sub(s, e)
                                                 If TypeOf e.Value Is Decimal Then
                                                     e.Value = CDec(e.Value).ToString(If(_countColumns.Contains(_grid.Columns(e.ColumnIndex).DataPropertyName), "n0", "n2"))
                                                     e.FormattingApplied = True
                                                 End If
                                             End Sub
        End Sub

        Public ReadOnly Property Fields As PivotGridFieldCollection

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                RefreshData()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            RefreshData()
        End Sub

        Private Function SourceRows() As List(Of Object)
            Dim src = _dataSource
            If TypeOf src Is BindingSource Then src = CType(src, BindingSource).List
            If TypeOf src Is DataTable Then src = CType(src, DataTable).DefaultView
            Dim list = TryCast(src, IList)
            If list Is Nothing Then Return New List(Of Object)
            Return list.Cast(Of Object)().ToList()
        End Function

        Private Shared Function ValueOf(row As Object, field As String) As Object
            Dim drv = TryCast(row, DataRowView)
            If drv IsNot Nothing Then Return If(drv.Row.Table.Columns.Contains(field), drv(field), Nothing)
            Dim p = TypeDescriptor.GetProperties(row).Find(field, True)
            Return If(p Is Nothing, Nothing, p.GetValue(row))
        End Function

        Private Shared Function KeyText(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If TypeOf v Is DateTime Then
                Dim d = CDate(v)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("d"), d.ToString("g"))
            End If
            Return v.ToString
        End Function

        Private Function AreaFields(area As PivotArea) As List(Of PivotGridField)
            Return Fields.Where(Function(f) f.Visible AndAlso f.Area = area).OrderBy(Function(f) f.AreaIndex).ToList()
        End Function

        ''' <summary>Recomputes the pivoted table from the data source and the fields' areas.</summary>
        Public Sub RefreshData()
            If _initializing Then Return
            BuildStrip()
            Dim rowFields = AreaFields(PivotArea.RowArea)
            Dim colFields = AreaFields(PivotArea.ColumnArea)
            Dim dataFields = AreaFields(PivotArea.DataArea)
            Dim rows = SourceRows()
            Dim result As New DataTable
            For Each f In rowFields
                result.Columns.Add(f.GetCaption(), GetType(String))
            Next
            Dim colKeys = rows.GroupBy(Function(r) String.Join(" | ", colFields.Select(Function(f) KeyText(ValueOf(r, f.FieldName))))).
                OrderBy(Function(g) colFields.Select(Function(f) ValueOf(g.First(), f.FieldName)).ToArray(), ValuesOrder).Select(Function(g) g.Key).ToList()
            If colFields.Count = 0 Then colKeys = New List(Of String) From {""}
            Dim measures = If(dataFields.Count = 0, New List(Of PivotGridField) From {Nothing}, dataFields)
            Dim cellCols As New List(Of Tuple(Of String, PivotGridField))
            _countColumns.Clear()
            For Each k In colKeys
                For Each m In measures
                    Dim name = If(k = "", "", k & " - ") & If(m Is Nothing, "Adet", m.GetCaption())
                    If colFields.Count > 0 AndAlso measures.Count = 1 Then name = If(k = "", "(boş)", k)
                    Do While result.Columns.Contains(name)
                        name &= " "
                    Loop
                    result.Columns.Add(name, GetType(Decimal))
                    If m Is Nothing Then _countColumns.Add(name)
                    cellCols.Add(Tuple.Create(k, m))
                Next
            Next
            If colFields.Count > 0 Then
                For Each m In measures
                    Dim name = "Genel Toplam" & If(measures.Count > 1, " - " & If(m Is Nothing, "Adet", m.GetCaption()), "")
                    result.Columns.Add(name, GetType(Decimal))
                    If m Is Nothing Then _countColumns.Add(name)
                Next
            End If
            Dim groups = rows.GroupBy(Function(r) String.Join(ChrW(1), rowFields.Select(Function(f) KeyText(ValueOf(r, f.FieldName))))).
                OrderBy(Function(g) rowFields.Select(Function(f) ValueOf(g.First(), f.FieldName)).ToArray(), ValuesOrder).ToList()
            For Each g In groups
                AddResultRow(result, g.Key.Split(ChrW(1)), g.ToList(), rowFields, colFields, measures, cellCols)
            Next
            If rowFields.Count > 0 Then
                Dim keys = New String(rowFields.Count - 1) {}
                keys(0) = "Genel Toplam"
                AddResultRow(result, keys, rows, rowFields, colFields, measures, cellCols)
            End If
            _grid.DataSource = result
            For Each c As DataGridViewColumn In _grid.Columns
                If result.Columns.Contains(c.DataPropertyName) AndAlso result.Columns(c.DataPropertyName).DataType Is GetType(Decimal) Then c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        End Sub

        Private Sub AddResultRow(result As DataTable, keys As String(), rows As List(Of Object), rowFields As List(Of PivotGridField),
                                 colFields As List(Of PivotGridField), measures As List(Of PivotGridField), cellCols As List(Of Tuple(Of String, PivotGridField)))
            Dim dr = result.NewRow()
            For i = 0 To rowFields.Count - 1
                dr(i) = If(keys(i), "")
            Next
            Dim ci = rowFields.Count
            For Each cc In cellCols
                Dim part = If(colFields.Count = 0, rows, rows.Where(Function(r) String.Join(" | ", colFields.Select(Function(f) KeyText(ValueOf(r, f.FieldName)))) = cc.Item1).ToList())
                Dim v = Summarize(part, cc.Item2)
                dr(ci) = If(v.HasValue, CObj(v.Value), DBNull.Value)
                ci += 1
            Next
            If colFields.Count > 0 Then
                For Each m In measures
                    Dim v = Summarize(rows, m)
                    dr(ci) = If(v.HasValue, CObj(v.Value), DBNull.Value)
                    ci += 1
                Next
            End If
            result.Rows.Add(dr)
        End Sub

        ''' <summary>Orders field values by their own type (dates as dates, numbers as numbers), empty values first.</summary>
        Private Shared ReadOnly ValuesOrder As IComparer(Of Object()) = Comparer(Of Object()).Create(
            Function(a, b)
                For i = 0 To a.Length - 1
                    Dim x = a(i), y = b(i)
                    Dim xe = x Is Nothing OrElse IsDBNull(x), ye = y Is Nothing OrElse IsDBNull(y)
                    Dim c As Integer
                    If xe OrElse ye Then
                        c = If(xe, 0, 1) - If(ye, 0, 1)
                    ElseIf x.GetType() Is y.GetType() AndAlso TypeOf x Is IComparable Then
                        c = CType(x, IComparable).CompareTo(y)
                    Else
                        c = String.Compare(KeyText(x), KeyText(y), StringComparison.CurrentCulture)
                    End If
                    If c <> 0 Then Return c
                Next
                Return 0
            End Function)

        ''' <summary>The row count when no data field is set, else the sum of the data field.</summary>
        Private Shared Function Summarize(rows As List(Of Object), m As PivotGridField) As Decimal?
            If rows.Count = 0 Then Return Nothing
            If m Is Nothing Then Return rows.Count
            Dim sum As Decimal = 0
            Dim any = False
            For Each r In rows
                Dim v = ValueOf(r, m.FieldName)
                If v Is Nothing OrElse IsDBNull(v) Then Continue For
                Dim d As Decimal
                If Decimal.TryParse(Convert.ToString(v, CultureInfo.CurrentCulture), NumberStyles.Any, CultureInfo.CurrentCulture, d) Then
                    sum += d
                    any = True
                End If
            Next
            Return If(any, sum, CType(Nothing, Decimal?))
        End Function

        ''' <summary>The field buttons by area; a button's menu moves the field to another area or hides it.</summary>
        Private Sub BuildStrip()
            _strip.SuspendLayout()
            For Each c As Control In _strip.Controls.Cast(Of Control).ToList()
                c.Dispose()
            Next
            _strip.Controls.Clear()
            Dim names = New Dictionary(Of PivotArea, String) From {{PivotArea.FilterArea, "Alanlar:"}, {PivotArea.RowArea, "Satır:"}, {PivotArea.ColumnArea, "Kolon:"}, {PivotArea.DataArea, "Veri:"}}
            For Each kv In names
                _strip.Controls.Add(New Label With {.Text = kv.Value, .AutoSize = True, .Margin = New Padding(6, 8, 2, 0), .Font = New Font(Font, FontStyle.Bold)})
                For Each f In AreaFields(kv.Key)
                    Dim b As New Button With {.Text = f.GetCaption(), .AutoSize = True, .Tag = f}
                    AddHandler b.Click, AddressOf FieldButton_Click
                    _strip.Controls.Add(b)
                Next
            Next
            Dim hidden = Fields.Where(Function(f) Not f.Visible).ToList()
            If hidden.Count > 0 Then
                Dim more As New Button With {.Text = "...", .AutoSize = True}
                AddHandler more.Click, Sub()
                                           Dim menu As New ContextMenuStrip
                                           For Each f In hidden
                                               Dim fld = f
                                               menu.Items.Add(fld.GetCaption(), Nothing, Sub()
                                                                                           fld.Visible = True
                                                                                           fld.Area = PivotArea.FilterArea
                                                                                           RefreshData()
                                                                                       End Sub)
                                           Next
                                           menu.Show(more, New Point(0, more.Height))
                                       End Sub
                _strip.Controls.Add(more)
            End If
            _strip.ResumeLayout()
        End Sub

        Private Sub FieldButton_Click(sender As Object, e As EventArgs)
            Dim b = CType(sender, Button)
            Dim f = CType(b.Tag, PivotGridField)
            Dim menu As New ContextMenuStrip
            For Each kv In New Dictionary(Of String, PivotArea) From {{"Satır alanına", PivotArea.RowArea}, {"Kolon alanına", PivotArea.ColumnArea}, {"Veri alanına", PivotArea.DataArea}, {"Alanlara", PivotArea.FilterArea}}
                Dim area = kv.Value
                Dim it = menu.Items.Add(kv.Key, Nothing, Sub()
                                                              f.Area = area
                                                              f.AreaIndex = AreaFields(area).Count
                                                              RefreshData()
                                                          End Sub)
                it.Enabled = f.Area <> area
            Next
            menu.Items.Add("Gizle", Nothing, Sub()
                                                 f.Visible = False
                                                 RefreshData()
                                             End Sub)
            menu.Show(b, New Point(0, b.Height))
        End Sub
    End Class

End Namespace
