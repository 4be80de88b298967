' Stand-in for the DevExpress WinForms grid: a grid view's columns (DevExpress.XtraGrid.Columns).
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Columns

    ''' <summary>
    ''' Only two of DevExpress's auto filter conditions exist here; GridView.SetAutoFilterValue
    ''' matches Equals exactly and treats every other value as a starts-with LIKE.
    ''' </summary>
    Public Enum AutoFilterCondition
        [Default] = 0
        Equals = 1
    End Enum

    Public Class OptionsColumn
        Public Property ShowInCustomizationForm As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property AllowEdit As Boolean = True
        Public Property ShowCaption As Boolean = True
        Public Property AllowMove As Boolean = True
        Public Property AllowMerge As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class OptionsColumnFilter
        Public Property AllowFilter As Boolean = True
        Public Property AllowAutoFilter As Boolean = True
    End Class

    ''' <summary>A column of a grid view: shows the data field FieldName under Caption, in VisibleIndex order.</summary>
    Public Class GridColumn
        Inherits Component

        ''' <summary>
        ''' A column here has no SortOrder, SortIndex or GroupIndex of its own: sorting and grouping
        ''' come only from the view's SortInfo and GroupCount, whereas DevExpress columns carry
        ''' these properties.
        ''' </summary>
        Private _visible As Boolean
        Private _visibleIndex As Integer = -1
        Private _width As Integer = 75
        Private _caption As String = ""
        Private _fieldName As String = ""
        Private _columnEdit As RepositoryItem

        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property ShowUnboundExpressionMenu As Boolean
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property GroupFormat As New FormatInfo
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property Summary As New GridColumnSummaryItemCollection(Me)

        ''' <summary>The view the column belongs to.</summary>
        Public Property View As ColumnView

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "")
                Changed(True)
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Changed(False)
            End Set
        End Property

        ''' <summary>The caption, or the field name when no caption is set.</summary>
        Public Function GetCaption() As String
            Return If(_caption <> "", _caption, _fieldName)
        End Function

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If value = _visible Then Return
                _visible = value
                If value AndAlso _visibleIndex < 0 Then
                    _visibleIndex = If(View Is Nothing, 0, View.VisibleColumns.Count)
                ElseIf Not value Then
                    _visibleIndex = -1
                End If
                Changed(True)
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = If(value < 0, -1, value)
                _visible = _visibleIndex >= 0
                Changed(True)
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Changed(False)
            End Set
        End Property

        ''' <summary>The in-cell editor; Nothing edits as plain text.</summary>
        Public Property ColumnEdit As RepositoryItem
            Get
                Return _columnEdit
            End Get
            Set(value As RepositoryItem)
                _columnEdit = value
                Changed(False)
            End Set
        End Property

        Friend Sub Changed(layout As Boolean)
            If View IsNot Nothing Then View.OnColumnChanged(Me, layout)
        End Sub

        Public Overrides Function ToString() As String
            Return GetCaption()
        End Function
    End Class

    ''' <summary>The columns of a view; the String indexer finds a column by its field name.</summary>
    Public Class GridColumnCollection
        Inherits ItemCollection(Of GridColumn)

        Private ReadOnly _view As ColumnView

        Public Sub New(view As ColumnView)
            _view = view
        End Sub

        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                For Each c In Me
                    If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Friend Function ColumnByName(name As String) As GridColumn
            For Each c In Me
                If c.Name = name Then Return c
            Next
            Return Nothing
        End Function

        ''' <summary>Adds a shown column for a field.</summary>
        Public Function AddVisible(fieldName As String, caption As String) As GridColumn
            Dim c As New GridColumn With {.FieldName = fieldName, .Name = "col" & fieldName, .Caption = caption, .Visible = True}
            Add(c)
            Return c
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            item.View = _view
            MyBase.InsertItem(index, item)
            _view.OnColumnChanged(item, True)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim item = Me(index)
            MyBase.RemoveItem(index)
            item.View = Nothing
            _view.OnColumnChanged(Nothing, True)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                c.View = Nothing
            Next
            MyBase.ClearItems()
            _view.OnColumnChanged(Nothing, True)
        End Sub
    End Class

    ''' <summary>A sort set up by the designer: the column and its direction.</summary>
    Public Class GridColumnSortInfo
        Public Sub New(column As GridColumn, sortOrder As DevExpress.Data.ColumnSortOrder)
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub

        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As DevExpress.Data.ColumnSortOrder
    End Class

    Public Class GridColumnSortInfoCollection
        Inherits ItemCollection(Of GridColumnSortInfo)

        Private ReadOnly _view As ColumnView

        Public Sub New(view As ColumnView)
            _view = view
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumnSortInfo)
            MyBase.InsertItem(index, item)
            _view.OnSortChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _view.OnSortChanged()
        End Sub
    End Class

    Public Class GridColumnSummaryItemCollection
        Inherits Collection(Of GridColumnSummaryItem)

        Private ReadOnly _column As GridColumn

        Public Sub New(column As GridColumn)
            _column = column
        End Sub

        Public Sub AddRange(items As GridSummaryItem())
            For Each i In items
                Add(CType(i, GridColumnSummaryItem))
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumnSummaryItem)
            MyBase.InsertItem(index, item)
            _column.Changed(False)
        End Sub
    End Class

End Namespace
