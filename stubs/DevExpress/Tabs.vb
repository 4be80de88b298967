' Stand-in for the DevExpress WinForms controls: the tab control and its pages, and the wait form manager.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    Public Enum TabButtons
        None = 0
        [Next] = 2
        Close = 4
        [Default] = 8
    End Enum

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(page As XtraTabPage)
            Me.Page = page
        End Sub

        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

    Public Class TabPageChangingEventArgs
        Inherits TabPageChangedEventArgs

        Public Sub New(page As XtraTabPage)
            MyBase.New(page)
        End Sub

        Public Property Cancel As Boolean
    End Class

    Public Delegate Sub TabPageChangingEventHandler(sender As Object, e As TabPageChangingEventArgs)

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
    End Class

    ''' <summary>A tab page; PageVisible False takes its tab away.</summary>
    Public Class XtraTabPage
        Inherits TabPage

        Private _pageVisible As Boolean = True

        Public Sub New()
            UseVisualStyleBackColor = True
        End Sub

        Friend Property Owner As XtraTabControl
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public ReadOnly Property Appearance As New PageAppearance

        Public Property PageVisible As Boolean
            Get
                Return _pageVisible
            End Get
            Set(value As Boolean)
                If _pageVisible = value Then Return
                _pageVisible = value
                Owner?.SyncPages()
            End Set
        End Property
    End Class

    Public Class XtraTabPageCollection
        Inherits ItemCollection(Of XtraTabPage)

        Private ReadOnly _owner As XtraTabControl

        Friend Sub New(owner As XtraTabControl)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As XtraTabPage)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner.SyncPages()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Items(index).Owner = Nothing
            MyBase.RemoveItem(index)
            _owner.SyncPages()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each p In Items
                p.Owner = Nothing
            Next
            MyBase.ClearItems()
            _owner.SyncPages()
        End Sub
    End Class

    ''' <summary>A tab control over XtraTabPage; only pages with PageVisible show a tab.</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private _syncing As Boolean
        Private _selected As XtraTabPage
        Private _pending As XtraTabPage

        Public Event SelectedPageChanged As TabPageChangedEventHandler
        Public Event SelectedPageChanging As TabPageChangingEventHandler
        Public Event CustomHeaderButtonClick As ViewInfo.CustomHeaderButtonEventHandler

        Public Sub New()
            TabPages = New XtraTabPageCollection(Me)
        End Sub

        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
        Public ReadOnly Property AppearancePage As New PageAppearance
        ''' <summary>
        ''' HeaderButtons, HeaderAutoFill, PaintStyleName and ShowHeaderFocus are only stored here.
        ''' No header buttons are drawn and CustomHeaderButtonClick is never raised, while
        ''' DevExpress draws the chosen buttons in the tab header.
        ''' </summary>
        Public Property HeaderButtons As TabButtons
        Public Property HeaderAutoFill As DefaultBoolean
        Public Property PaintStyleName As String = ""
        Public Property ShowHeaderFocus As DefaultBoolean

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return If(TryCast(MyBase.SelectedTab, XtraTabPage), _pending)
            End Get
            Set(value As XtraTabPage)
                If value Is Nothing Then Return
                If MyBase.TabPages.Contains(value) Then
                    _pending = Nothing
                    MyBase.SelectedTab = value
                Else
                    _pending = value
                End If
            End Set
        End Property

        ''' <summary>Shows the tabs of the visible pages, in order, keeping the selection when it can.</summary>
        Friend Sub SyncPages()
            If TabPages Is Nothing Then Return
            Dim wanted = TabPages.Where(Function(p) p.PageVisible).ToList
            Dim current = MyBase.TabPages.Cast(Of TabPage).ToList
            If wanted.Cast(Of TabPage).SequenceEqual(current) Then
                ApplyPending()
                Return
            End If
            Dim keep = SelectedTabPage
            ' Mono's TabControl takes the focus on each selection change; a real one leaves it where it is.
            Dim holdFocus = IsHandleCreated AndAlso Enabled AndAlso Not ContainsFocus
            If holdFocus Then Enabled = False
            _syncing = True
            Try
                SuspendLayout()
                ' One by one: Mono's Clear can repaint with the old selected index and no pages.
                For Each p In current
                    MyBase.TabPages.Remove(p)
                Next
                For Each p In wanted
                    MyBase.TabPages.Add(p)
                Next
                If keep IsNot Nothing AndAlso wanted.Contains(keep) Then MyBase.SelectedTab = keep
                ResumeLayout()
            Finally
                _syncing = False
                If holdFocus Then Enabled = True
            End Try
            ApplyPending()
            NotifySelection()
        End Sub

        Private Sub ApplyPending()
            If _pending IsNot Nothing AndAlso MyBase.TabPages.Contains(_pending) Then
                Dim p = _pending
                _pending = Nothing
                MyBase.SelectedTab = p
            End If
        End Sub

        Private Sub NotifySelection()
            Dim now = TryCast(MyBase.SelectedTab, XtraTabPage)
            If now Is _selected Then Return
            _selected = now
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(now))
        End Sub

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            If _syncing OrElse e.Cancel Then Return
            Dim args As New TabPageChangingEventArgs(TryCast(e.TabPage, XtraTabPage))
            RaiseEvent SelectedPageChanging(Me, args)
            If args.Cancel Then e.Cancel = True
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If _syncing Then Return
            NotifySelection()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            SyncPages()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraTab.ViewInfo

    Public Class CustomHeaderButtonEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub CustomHeaderButtonEventHandler(sender As Object, e As CustomHeaderButtonEventArgs)

End Namespace

Namespace DevExpress.XtraSplashScreen

    ''' <summary>The wait form manager. The program only closes the wait form; none is shown here, so there is nothing to close.</summary>
    Public Class SplashScreenManager
        Inherits Component

        ''' <summary>
        ''' This does nothing here. In DevExpress, CloseForm closes the splash or wait form that the
        ''' manager is showing.
        ''' </summary>
        Public Shared Sub CloseForm()
        End Sub
    End Class

End Namespace
