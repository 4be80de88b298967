' Stand-in for the DevExpress WinForms grid: the base views and their event args (DevExpress.XtraGrid.Views.Base, .Drawing).
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Namespace DevExpress.XtraGrid.Views.Base

    ''' <summary>A view of a GridControl; the control draws its MainView.</summary>
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _gridControl As GridControl
        Private _initCount As Integer

        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property ViewCaption As String = ""
        Public Property ViewCaptionHeight As Integer = -1

        Public Event KeyDown As KeyEventHandler

        Public Property GridControl As GridControl
            Get
                Return _gridControl
            End Get
            Set(value As GridControl)
                If value Is _gridControl Then Return
                _gridControl = value
                If value IsNot Nothing AndAlso value.MainView Is Me Then Attach()
            End Set
        End Property

        ''' <summary>True between BeginInit and EndInit of the view or of its control.</summary>
        Protected ReadOnly Property IsInitializing As Boolean
            Get
                Return _initCount > 0 OrElse (_gridControl IsNot Nothing AndAlso _gridControl.IsInitializing)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initCount -= 1
            If _initCount = 0 AndAlso _gridControl IsNot Nothing AndAlso _gridControl.MainView Is Me Then Attach()
        End Sub

        Public Function Focus() As Boolean
            If _gridControl Is Nothing Then Return False
            Return _gridControl.Focus()
        End Function

        ''' <summary>Binds the view to its control's drawing surface and data (called when it becomes the MainView).</summary>
        Friend Overridable Sub Attach()
        End Sub

        Friend Overridable Sub Detach()
        End Sub

        Protected Friend Overridable Sub OnDataSourceChanged()
        End Sub

        Public Overridable Sub RefreshData()
        End Sub

        ''' <summary>
        ''' Writes nothing in this base view, unlike DevExpress, where every view saves its layout;
        ''' GridView overrides it with an XML shape of its own.
        ''' </summary>
        Public Overridable Sub SaveLayoutToStream(stream As Stream)
        End Sub

        ''' <summary>
        ''' Reads nothing in this base view, unlike DevExpress, where every view restores its
        ''' layout; GridView overrides it to read back its own XML.
        ''' </summary>
        Public Overridable Sub RestoreLayoutFromStream(stream As Stream)
        End Sub

        Public Sub SaveLayoutToXml(xmlFile As String)
            Using fs As New FileStream(xmlFile, FileMode.Create, FileAccess.Write)
                SaveLayoutToStream(fs)
            End Using
        End Sub

        Public Sub RestoreLayoutFromXml(xmlFile As String)
            If Not File.Exists(xmlFile) Then Return
            Using fs As New FileStream(xmlFile, FileMode.Open, FileAccess.Read)
                RestoreLayoutFromStream(fs)
            End Using
        End Sub

        Protected Sub RaiseKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub
    End Class

    ''' <summary>A view made of columns; GridView does the work.</summary>
    Public MustInherit Class ColumnView
        Inherits BaseView

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            SortInfo = New GridColumnSortInfoCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property SortInfo As GridColumnSortInfoCollection

        Public MustOverride ReadOnly Property VisibleColumns As List(Of GridColumn)
        Friend MustOverride Sub OnColumnChanged(column As GridColumn, layout As Boolean)
        Friend MustOverride Sub OnSortChanged()
    End Class

    Public Class CellValueChangedEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class

    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    Public Class CustomColumnDisplayTextEventArgs
        Inherits EventArgs

        Public Sub New(column As GridColumn, value As Object, displayText As String, listSourceRowIndex As Integer)
            Me.Column = column
            Me.Value = value
            Me.DisplayText = displayText
            Me.ListSourceRowIndex = listSourceRowIndex
        End Sub

        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Property DisplayText As String
        Public ReadOnly Property ListSourceRowIndex As Integer
    End Class

    Public Delegate Sub CustomColumnDisplayTextEventHandler(sender As Object, e As CustomColumnDisplayTextEventArgs)

    Public Class FocusedRowObjectChangedEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub FocusedRowObjectChangedEventHandler(sender As Object, e As FocusedRowObjectChangedEventArgs)

    Public Class FocusedColumnChangedEventArgs
        Inherits EventArgs

        Public Sub New(focusedColumn As GridColumn)
            Me.FocusedColumn = focusedColumn
        End Sub

        Public ReadOnly Property FocusedColumn As GridColumn
    End Class

    Public Delegate Sub FocusedColumnChangedEventHandler(sender As Object, e As FocusedColumnChangedEventArgs)

    ''' <summary>Drawing of a grid part: a handler may draw it itself (Handled) or draw the default first (DefaultDraw).</summary>
    Public Class CustomDrawEventArgs
        Inherits EventArgs

        Private ReadOnly _defaultDraw As Action

        Public Sub New(graphics As Graphics, bounds As Rectangle, appearance As AppearanceObject, defaultDraw As Action)
            Me.Bounds = bounds
            Me.Appearance = appearance
            Cache = New DevExpress.XtraGrid.Drawing.GraphicsCache(graphics)
            _defaultDraw = defaultDraw
        End Sub

        Public ReadOnly Property Cache As DevExpress.XtraGrid.Drawing.GraphicsCache
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property Handled As Boolean

        ''' <summary>Draws the part as it would be drawn without the handler, and marks it handled.</summary>
        Public Sub DefaultDraw()
            If _defaultDraw IsNot Nothing Then _defaultDraw()
            Handled = True
        End Sub
    End Class

    Public Class RowCellCustomDrawEventArgs
        Inherits CustomDrawEventArgs

        Public Sub New(graphics As Graphics, bounds As Rectangle, appearance As AppearanceObject, defaultDraw As Action,
                       rowHandle As Integer, column As GridColumn, cellValue As Object, displayText As String)
            MyBase.New(graphics, bounds, appearance, defaultDraw)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.CellValue = cellValue
            Me.DisplayText = displayText
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public Property DisplayText As String
    End Class

    Public Delegate Sub RowCellCustomDrawEventHandler(sender As Object, e As RowCellCustomDrawEventArgs)

End Namespace

Namespace DevExpress.XtraGrid.Drawing

    ''' <summary>Drawing helpers over the Graphics of a custom-draw event.</summary>
    Public Class GraphicsCache
        Private ReadOnly _graphics As Graphics

        Public Sub New(graphics As Graphics)
            _graphics = graphics
        End Sub

        Public Sub DrawImage(image As Image, location As Point)
            If image IsNot Nothing Then _graphics.DrawImage(image, New Rectangle(location, image.Size))
        End Sub
    End Class

    ''' <summary>What the row indicator cell shows.</summary>
    Public Class IndicatorObjectInfoArgs
        Public Property DisplayText As String
        Public Property IsRowIndicator As Boolean = True
    End Class

End Namespace
