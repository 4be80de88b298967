' Stand-in for the DevExpress WinForms grid: GridControl, its view collection and the summary items (DevExpress.XtraGrid).
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid

    ''' <summary>
    ''' Shows its DataSource through its MainView. The rows are drawn by a DataGridView inside the control; above it sit the
    ''' find panel and the auto filter row, below it the footer with the column summaries.
    ''' </summary>
    Public Class GridControl
        Inherits Panel
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue

        Private _dataSource As Object
        Private _mainView As BaseView
        Private _initializing As Boolean

        Friend ReadOnly Surface As New GridSurface
        Friend ReadOnly FindPanel As New Panel With {.Dock = DockStyle.Top, .Height = 30, .Visible = False}
        Friend ReadOnly FilterPanel As New Panel With {.Dock = DockStyle.Top, .Height = 22, .Visible = False}
        Friend ReadOnly FooterPanel As New GridFooter With {.Dock = DockStyle.Bottom, .Height = 24, .Visible = False}

        Public Event DataSourceChanged As EventHandler
        Public Event EditorKeyDown As KeyEventHandler

        Public Sub New()
            Surface.Dock = DockStyle.Fill
            Controls.Add(Surface)
            Controls.Add(FilterPanel)
            Controls.Add(FindPanel)
            Controls.Add(FooterPanel)
            ViewCollection = New ViewCollection(Me)
            SetStyle(ControlStyles.Selectable, True)
        End Sub

        Public ReadOnly Property ViewCollection As ViewCollection
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public Property MenuManager As Object

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                If value Is _dataSource Then Return
                _dataSource = value
                If Not _initializing AndAlso _mainView IsNot Nothing Then _mainView.OnDataSourceChanged()
                OnDataSourceChanged(EventArgs.Empty)
            End Set
        End Property

        Protected Overridable Sub OnDataSourceChanged(e As EventArgs)
            RaiseEvent DataSourceChanged(Me, e)
        End Sub

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                If value Is _mainView Then Return
                If _mainView IsNot Nothing Then _mainView.Detach()
                _mainView = value
                If value Is Nothing Then Return
                If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                If value.GridControl IsNot Me Then value.GridControl = Me
                value.Attach()
            End Set
        End Property

        Friend ReadOnly Property IsInitializing As Boolean
            Get
                Return _initializing
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            If _mainView IsNot Nothing Then _mainView.Attach()
        End Sub

        Public Shadows Function Focus() As Boolean
            Return Surface.Focus()
        End Function

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Surface.Focus()
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            MyBase.OnEnter(e)
            If Not Surface.ContainsFocus Then Surface.Focus()
        End Sub

        Friend Sub RaiseEditorKeyDown(e As KeyEventArgs)
            RaiseEvent EditorKeyDown(Me, e)
        End Sub

        Friend Sub RaiseKeyDown(e As KeyEventArgs)
            OnKeyDown(e)
        End Sub

        Friend Sub RaiseDoubleClick()
            OnDoubleClick(EventArgs.Empty)
        End Sub
    End Class

    Public Class ViewCollection
        Inherits Collection(Of BaseView)

        Private ReadOnly _grid As GridControl

        Public Sub New(grid As GridControl)
            _grid = grid
        End Sub

        Public Sub AddRange(views As BaseView())
            For Each v In views
                If Not Contains(v) Then Add(v)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseView)
            MyBase.InsertItem(index, item)
            If item.GridControl Is Nothing Then item.GridControl = _grid
        End Sub
    End Class

    ''' <summary>The DataGridView that draws a grid view's rows. Keys go to the view first.</summary>
    Friend Class GridSurface
        Inherits DataGridView

        Friend View As DevExpress.XtraGrid.Views.Grid.GridView

        Public Sub New()
            DoubleBuffered = True
            VirtualMode = True
            Me.ReadOnly = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            AllowUserToOrderColumns = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Only one row can ever be selected here; the view's OptionsSelection cannot turn on
            ' multi-row selection as it can in DevExpress.
            MultiSelect = False
            BackgroundColor = SystemColors.Window
            BorderStyle = BorderStyle.None
            RowHeadersWidth = 24
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            EditMode = DataGridViewEditMode.EditProgrammatically
            StandardTab = False
        End Sub

        ''' <summary>True while a key or mouse press of the user is being handled.</summary>
        Friend InInput As Boolean

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If View IsNot Nothing AndAlso View.ProcessGridKey(keyData) Then Return True
            Dim was = InInput
            InInput = True
            Try
                Return MyBase.ProcessCmdKey(msg, keyData)
            Finally
                InInput = was
            End Try
        End Function

        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            Dim was = InInput
            InInput = True
            Try
                Return MyBase.ProcessDialogKey(keyData)
            Finally
                InInput = was
            End Try
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            Dim was = InInput
            InInput = True
            Try
                MyBase.OnKeyDown(e)
            Finally
                InInput = was
            End Try
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Dim was = InInput
            InInput = True
            Try
                MyBase.OnMouseDown(e)
            Finally
                InInput = was
            End Try
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If View IsNot Nothing Then View.SyncOptions()
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>The view raises its and the control's DoubleClick; the base is skipped because a handler may close
        ''' the form, and the base goes on to hit-test the then disposed grid.</summary>
        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            If View IsNot Nothing Then View.OnSurfaceDoubleClick(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Not e.Handled AndAlso View IsNot Nothing Then View.ProcessGridChar(e)
        End Sub
    End Class

    ''' <summary>The strip under the rows where the view draws its column summaries.</summary>
    Friend Class GridFooter
        Inherits Panel

        Public Sub New()
            DoubleBuffered = True
            BackColor = SystemColors.Control
        End Sub
    End Class

    ''' <summary>A summary of a column: its kind, the field it reads and the format of its text.</summary>
    Public Class GridSummaryItem
        Public Sub New(summaryType As DevExpress.Data.SummaryItemType, fieldName As String, displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.DisplayFormat = displayFormat
        End Sub

        Public Property SummaryType As DevExpress.Data.SummaryItemType
        Public Property FieldName As String
        Public Property DisplayFormat As String

        ''' <summary>The text of a summary value, by DisplayFormat ("{0:n2}" style, or a plain .NET format).</summary>
        Friend Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Dim f = DisplayFormat
            If String.IsNullOrEmpty(f) Then
                If TypeOf value Is Decimal Then Return CDec(value).ToString("n2")
                Return value.ToString
            End If
            Try
                If f.Contains("{") Then Return String.Format(f, value)
                If TypeOf value Is IFormattable Then Return CType(value, IFormattable).ToString(f, Nothing)
            Catch ex As FormatException
            End Try
            Return f
        End Function
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem

        Public Sub New(summaryType As DevExpress.Data.SummaryItemType, fieldName As String, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
        End Sub
    End Class

End Namespace
