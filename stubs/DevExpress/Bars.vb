' Stand-in for the DevExpress WinForms controls: bar manager, bars, bar items and popup menus, shown as WinForms tool strips.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always = 0
        Never = 1
        OnlyInCustomizing = 2
        OnlyInRuntime = 3
    End Enum

    Public Enum BarItemPaintStyle
        [Standard] = 0
        Caption = 1
        CaptionInMenu = 2
        CaptionGlyph = 3
    End Enum

    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        Glyph = 2
        PaintStyle = 4
        Width = 8
        KeyTip = 16
    End Enum

    Public Enum BarDockStyle
        None = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
        Standalone = 5
    End Enum

    Public Enum BarButtonStyle
        [Default] = 0
        Check = 1
        DropDown = 2
        CheckDropDown = 3
    End Enum

    Public Class BarShortcut
        Public Sub New()
            Me.New(Keys.None)
        End Sub

        Public Sub New(key As Keys)
            Me.Key = key
        End Sub

        Public Sub New(key1 As Keys, key2 As Keys)
            Me.Key = key1
        End Sub

        Public ReadOnly Property Key As Keys

        Public ReadOnly Property IsExist As Boolean
            Get
                Return Key <> Keys.None
            End Get
        End Property

        Public Shared ReadOnly Empty As New BarShortcut(Keys.None)

        Public Overrides Function ToString() As String
            If Not IsExist Then Return ""
            Return New KeysConverter().ConvertToString(Key)
        End Function
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(item As BarItem, link As BarItemLink)
            Me.Item = item
            Me.Link = link
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarItemAppearances
        Public ReadOnly Property Normal As New AppearanceObject
        Public ReadOnly Property Hovered As New AppearanceObject
        Public ReadOnly Property Pressed As New AppearanceObject
        Public ReadOnly Property Disabled As New AppearanceObject
    End Class

    Public Class BarItemImageOptions
        Inherits ImageOptions
    End Class

    ''' <summary>A command shown on bars and menus; a click (or its shortcut) raises ItemClick.</summary>
    Public Class BarItem
        Inherits Component

        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility = BarItemVisibility.Always
        Private ReadOnly _shown As New List(Of ToolStripItem)

        Public Event ItemClick As ItemClickEventHandler
        Public Event ItemPress As ItemClickEventHandler

        Public Sub New()
            AddHandler ImageOptions.Changed, Sub() Refresh()
        End Sub

        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property Tag As Object
        Public Property Hint As String = ""
        Public Property SuperTip As SuperToolTip
        Public Property PaintStyle As BarItemPaintStyle
        Public Property ItemShortcut As BarShortcut = BarShortcut.Empty
        Public Property VisibleInSearchMenu As Boolean = True
        Public Property Manager As BarManager
        Public Property Description As String = ""
        Public ReadOnly Property ImageOptions As New BarItemImageOptions
        Public ReadOnly Property ItemAppearance As New BarItemAppearances
        Public ReadOnly Property ItemInMenuAppearance As New BarItemAppearances

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Refresh()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Refresh()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                Refresh()
            End Set
        End Property

        Public ReadOnly Property IsShown As Boolean
            Get
                Return _visibility = BarItemVisibility.Always OrElse _visibility = BarItemVisibility.OnlyInRuntime
            End Get
        End Property

        Public Property Glyph As Image
            Get
                Return ImageOptions.Image
            End Get
            Set(value As Image)
                ImageOptions.Image = value
            End Set
        End Property

        ''' <summary>Raises ItemClick as a click on the item would.</summary>
        Public Sub PerformClick()
            PerformClick(Nothing)
        End Sub

        Friend Sub PerformClick(link As BarItemLink)
            If Not _enabled Then Return
            Dim args As New ItemClickEventArgs(Me, link)
            RaiseEvent ItemPress(Me, args)
            RaiseEvent ItemClick(Me, args)
            If Manager IsNot Nothing Then Manager.RaiseItemClick(Me, args)
        End Sub

        ''' <summary>Makes the tool strip item that shows this item on a bar (inMenu False) or in a menu.</summary>
        Friend Overridable Function CreateStripItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim ti As ToolStripItem
            If inMenu Then
                Dim mi As New ToolStripMenuItem
                If ItemShortcut IsNot Nothing AndAlso ItemShortcut.IsExist Then mi.ShortcutKeyDisplayString = ItemShortcut.ToString
                ti = mi
            Else
                ti = New ToolStripButton
            End If
            AddHandler ti.Click, Sub() PerformClick(link)
            Return ti
        End Function

        Friend Function ShowIn(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim ti = CreateStripItem(link, inMenu)
            ti.Tag = link
            _shown.Add(ti)
            AddHandler ti.Disposed, Sub() _shown.Remove(ti)
            ApplyTo(ti)
            Return ti
        End Function

        Friend Sub Refresh()
            For Each ti In _shown.ToList
                ApplyTo(ti)
            Next
        End Sub

        Protected Overridable Sub ApplyTo(ti As ToolStripItem)
            Dim link = TryCast(ti.Tag, BarItemLink)
            Dim inMenu = ti.IsOnDropDown
            ti.Text = _caption
            ti.Enabled = _enabled
            ti.Visible = IsShown AndAlso (link Is Nothing OrElse link.Visible)
            Dim img = ImageOptions.Image
            If img IsNot Nothing AndAlso img.Width > 16 Then img = New Bitmap(img, 16, 16)
            ti.Image = img
            Dim style = If(link IsNot Nothing AndAlso link.PaintStyle <> BarItemPaintStyle.Standard, link.PaintStyle, PaintStyle)
            If inMenu OrElse img Is Nothing OrElse style = BarItemPaintStyle.CaptionGlyph Then
                ti.DisplayStyle = If(img Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.ImageAndText)
            ElseIf style = BarItemPaintStyle.Caption Then
                ti.DisplayStyle = ToolStripItemDisplayStyle.Text
            Else
                ti.DisplayStyle = If(_caption = "", ToolStripItemDisplayStyle.Image, ToolStripItemDisplayStyle.ImageAndText)
            End If
            Dim tip = If(SuperTip IsNot Nothing, SuperTip.ToString, Hint)
            If tip = "" Then tip = _caption
            If ItemShortcut IsNot Nothing AndAlso ItemShortcut.IsExist Then tip &= " (" & ItemShortcut.ToString & ")"
            ti.ToolTipText = tip
            Dim ap = If(inMenu, ItemInMenuAppearance.Normal, ItemAppearance.Normal)
            If ap.Options.UseBackColor Then ti.BackColor = ap.BackColor
            If ap.Options.UseForeColor Then ti.ForeColor = ap.ForeColor
            If ap.Options.UseFont AndAlso ap.Font IsNot Nothing Then ti.Font = ap.Font
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Public Sub New()
        End Sub

        Public Sub New(manager As BarManager, caption As String)
            Me.Manager = manager
            Me.Caption = caption
            If manager IsNot Nothing Then manager.Items.Add(Me)
        End Sub

        Public Property ButtonStyle As BarButtonStyle
        Public Property Down As Boolean
        Public Property AllowDrawArrow As DefaultBoolean
        Public Property ActAsDropDown As Boolean
        Public Property DropDownControl As PopupMenu
    End Class

    ''' <summary>A drop-down that lists its links.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public Property AllowDrawArrow As DefaultBoolean
        Public Property MenuDrawMode As Integer

        Public Event Popup As EventHandler

        Friend Overrides Function CreateStripItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim dd As ToolStripDropDownItem
            If inMenu Then dd = New ToolStripMenuItem Else dd = New ToolStripDropDownButton With {.ShowDropDownArrow = AllowDrawArrow <> DefaultBoolean.False}
            dd.DropDownItems.Add(New ToolStripSeparator)
            AddHandler dd.DropDownOpening, Sub()
                                               dd.DropDownItems.Clear()
                                               BarManager.AddLinks(dd.DropDownItems, LinksPersistInfo, True)
                                               RaiseEvent Popup(Me, EventArgs.Empty)
                                           End Sub
            Return dd
        End Function
    End Class

    ''' <summary>A caption line in a menu.</summary>
    Public Class BarHeaderItem
        Inherits BarItem

        Public Property MultiColumn As DefaultBoolean

        Friend Overrides Function CreateStripItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Return New ToolStripLabel
        End Function

        Protected Overrides Sub ApplyTo(ti As ToolStripItem)
            MyBase.ApplyTo(ti)
            ti.Font = New Font(ti.Font, FontStyle.Bold)
            ti.Enabled = True
        End Sub
    End Class

    ''' <summary>Text (and image) on a bar.</summary>
    Public Class BarStaticItem
        Inherits BarItem

        Public Property AutoSize As Integer
        Public Property TextAlignment As StringAlignment

        Friend Overrides Function CreateStripItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim l As New ToolStripLabel
            AddHandler l.Click, Sub() PerformClick(link)
            Return l
        End Function
    End Class

    ''' <summary>An item placed on a bar or menu.</summary>
    Public Class BarItemLink
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As BarItem
        Public Property BeginGroup As Boolean
        Public Property Visible As Boolean = True
        Public Property PaintStyle As BarItemPaintStyle
        Public Property KeyTip As String = ""
        Public Property Width As Integer

        Public ReadOnly Property Caption As String
            Get
                Return Item.Caption
            End Get
        End Property
    End Class

    ''' <summary>How the designer records a link: the item, its group start and paint style.</summary>
    Public Class LinkPersistInfo
        Inherits BarItemLink

        Public Sub New()
            MyBase.New(Nothing)
        End Sub

        Public Sub New(item As BarItem)
            MyBase.New(item)
        End Sub

        Public Sub New(item As BarItem, beginGroup As Boolean)
            MyBase.New(item)
            Me.BeginGroup = beginGroup
        End Sub

        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            MyBase.New(item)
            Me.UserDefine = userDefine
            Me.PaintStyle = paintStyle
        End Sub

        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, keyTip As String, visible As Boolean, mostRecentlyUsed As Boolean, allowed As Boolean, width As Integer, imageOptions As Object, paintStyle As BarItemPaintStyle)
            MyBase.New(item)
            Me.UserDefine = userDefine
            Me.KeyTip = keyTip
            Me.Visible = visible
            Me.Width = width
            Me.PaintStyle = paintStyle
        End Sub

        Public Property UserDefine As BarLinkUserDefines
    End Class

    Public Class LinksInfo
        Inherits Collection(Of LinkPersistInfo)

        Public Event CollectionChanged As EventHandler

        Public Sub AddRange(links As LinkPersistInfo())
            For Each l In links
                Add(l)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As LinkPersistInfo)
            MyBase.InsertItem(index, item)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property DrawBorder As Boolean = True
        Public Property UseWholeRow As Boolean
        Public Property MultiLine As Boolean
        Public Property RotateWhenVertical As Boolean = True
        Public Property AllowRename As Boolean
        Public Property DisableClose As Boolean
    End Class

    ''' <summary>A tool bar: its links shown as a ToolStrip in its dock control.</summary>
    Public Class Bar
        Private _visible As Boolean = True
        Private _text As String = ""

        Public Sub New()
        End Sub

        Public Sub New(manager As BarManager, name As String)
            Me.Manager = manager
            BarName = name
            If manager IsNot Nothing Then manager.Bars.Add(Me)
        End Sub

        Public Property Manager As BarManager
        Public Property BarName As String = ""
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property FloatLocation As Point
        Public Property FloatSize As Size
        Public Property Offset As Integer
        Public Property StandaloneBarDockControl As StandaloneBarDockControl
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public Property Tag As Object

        ''' <summary>The tool strip showing this bar, once built.</summary>
        Public Property Strip As ToolStrip

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                If Strip IsNot Nothing Then Strip.Text = _text
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Strip Is Nothing Then Return
                Strip.Visible = value
                Dim dock = If(TryCast(Strip.Parent, BarDockControl), TryCast(Strip.Parent?.Parent, BarDockControl))
                dock?.FitToStrips()
            End Set
        End Property

        Public ReadOnly Property IsMainMenu As Boolean
            Get
                Return Manager IsNot Nothing AndAlso Manager.MainMenu Is Me
            End Get
        End Property

        Public Sub AddItem(item As BarItem)
            LinksPersistInfo.Add(New LinkPersistInfo(item))
            Manager?.BuildBars()
        End Sub
    End Class

    Public Class BarsCollection
        Inherits Collection(Of Bar)

        Public Sub AddRange(bars As Bar())
            For Each b In bars
                Add(b)
            Next
        End Sub

        Public Overloads ReadOnly Property Item(name As String) As Bar
            Get
                Return Me.FirstOrDefault(Function(b) b.BarName = name)
            End Get
        End Property
    End Class

    Public Class BarItems
        Inherits Collection(Of BarItem)

        Public Sub AddRange(items As BarItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Public Overloads ReadOnly Property Item(name As String) As BarItem
            Get
                Return Me.FirstOrDefault(Function(i) i.Name = name)
            End Get
        End Property
    End Class

    Public Class BarDockControls
        Inherits Collection(Of BarDockControl)
    End Class

    ''' <summary>An edge of the form where bars dock; its height follows the bars in it.</summary>
    Public Class BarDockControl
        Inherits Panel

        Public Sub New()
            TabStop = False
        End Sub

        Public Property Manager As BarManager

        ''' <summary>The dock side this control serves.</summary>
        Public Overridable ReadOnly Property BarDockStyle As BarDockStyle
            Get
                Select Case Dock
                    Case System.Windows.Forms.DockStyle.Top : Return XtraBars.BarDockStyle.Top
                    Case System.Windows.Forms.DockStyle.Bottom : Return XtraBars.BarDockStyle.Bottom
                    Case System.Windows.Forms.DockStyle.Left : Return XtraBars.BarDockStyle.Left
                    Case System.Windows.Forms.DockStyle.Right : Return XtraBars.BarDockStyle.Right
                    Case Else : Return XtraBars.BarDockStyle.None
                End Select
            End Get
        End Property

        ''' <summary>Shows the bars' strips: one line per DockRow, bars of a line side by side in DockCol order.</summary>
        Friend Sub PlaceStrips(bars As IEnumerable(Of Bar))
            SuspendLayout()
            For Each c In Controls.Cast(Of Control).ToList
                Controls.Remove(c)
            Next
            Dim vertical = BarDockStyle = XtraBars.BarDockStyle.Left OrElse BarDockStyle = XtraBars.BarDockStyle.Right
            Dim rows = bars.GroupBy(Function(b) b.DockRow).OrderBy(Function(g) g.Key).ToList
            For Each row In Enumerable.Reverse(rows)
                Dim inRow = row.OrderBy(Function(b) b.DockCol).ToList
                If vertical OrElse inRow.Count = 1 Then
                    For Each b In Enumerable.Reverse(inRow)
                        b.Strip.Dock = If(vertical, System.Windows.Forms.DockStyle.Left, System.Windows.Forms.DockStyle.Top)
                        If vertical Then b.Strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
                        Controls.Add(b.Strip)
                    Next
                Else
                    Dim line As New FlowLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Top, .WrapContents = False, .Margin = Padding.Empty, .Padding = Padding.Empty,
                        .Height = inRow.Max(Function(b) b.Strip.PreferredSize.Height)}
                    For Each b In inRow
                        b.Strip.Dock = System.Windows.Forms.DockStyle.None
                        b.Strip.AutoSize = True
                        b.Strip.Margin = Padding.Empty
                        line.Controls.Add(b.Strip)
                    Next
                    Controls.Add(line)
                End If
            Next
            ResumeLayout()
            FitToStrips()
        End Sub

        ''' <summary>The height (or width) of a line of bars.</summary>
        Protected Shared Function LineExtent(c As Control, vertical As Boolean) As Integer
            If TypeOf c Is ToolStrip Then Return If(c.Visible OrElse Not c.IsHandleCreated, If(vertical, c.PreferredSize.Width, c.PreferredSize.Height), 0)
            Dim shown = c.Controls.Cast(Of Control).Where(Function(s) s.Visible OrElse Not s.IsHandleCreated).ToList
            If shown.Count = 0 Then Return 0
            Return shown.Max(Function(s) s.PreferredSize.Height)
        End Function

        Friend Overridable Sub FitToStrips()
            Select Case BarDockStyle
                Case XtraBars.BarDockStyle.Top, XtraBars.BarDockStyle.Bottom
                    Height = Controls.Cast(Of Control).Sum(Function(c) LineExtent(c, False))
                Case XtraBars.BarDockStyle.Left, XtraBars.BarDockStyle.Right
                    Width = Controls.Cast(Of Control).Sum(Function(c) LineExtent(c, True))
            End Select
        End Sub
    End Class

    ''' <summary>A place on the form, set by the designer, where a bar docks.</summary>
    Public Class StandaloneBarDockControl
        Inherits BarDockControl

        Public Property AutoSizeInLayoutControl As Boolean
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property IsVertical As Boolean

        Public Overrides ReadOnly Property BarDockStyle As BarDockStyle
            Get
                Return XtraBars.BarDockStyle.Standalone
            End Get
        End Property

        Friend Overrides Sub FitToStrips()
            If Dock = System.Windows.Forms.DockStyle.Top OrElse Dock = System.Windows.Forms.DockStyle.Bottom Then
                Height = Math.Max(Height, Controls.Cast(Of Control).Sum(Function(c) LineExtent(c, False)))
            End If
        End Sub
    End Class

    ''' <summary>Owns the bars and items of a form: builds the bars' tool strips and answers the items' shortcuts.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private _form As Control
        Private _initializing As Boolean
        Private ReadOnly _popupMenus As New Dictionary(Of Control, PopupMenu)

        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As New BarsCollection
        Public ReadOnly Property Items As New BarItems
        Public ReadOnly Property DockControls As New BarDockControls
        Public Property MaxItemId As Integer
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property AllowCustomization As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True
        Public Property AllowShowToolbarsPopup As Boolean = True
        Public Property ShowFullMenus As Boolean
        Public Property Images As Object
        Public Property LargeImages As Object
        Public Property Controller As Object
        Public Property Tag As Object

        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(value As Control)
                _form = value
                If value Is Nothing Then Return
                RegisterWithForm()
                AddHandler value.ParentChanged, Sub() RegisterWithForm()
                AddHandler value.HandleCreated, Sub()
                                                    RegisterWithForm()
                                                    If Not Built Then BuildBars()
                                                End Sub
            End Set
        End Property

        Private Sub RegisterWithForm()
            Dim f = TryCast(If(TryCast(_form, Form), _form.FindForm()), XtraEditors.XtraForm)
            If f IsNot Nothing Then f.AddBarManager(Me)
        End Sub

        Friend Property Built As Boolean

        Friend Sub RaiseItemClick(sender As Object, e As ItemClickEventArgs)
            RaiseEvent ItemClick(sender, e)
        End Sub

        ''' <summary>Clicks the shown, enabled item whose shortcut is the key; True when one took it.</summary>
        Public Function ProcessShortcut(keyData As Keys) As Boolean
            If keyData = Keys.None Then Return False
            For Each it In Items
                If it.ItemShortcut IsNot Nothing AndAlso it.ItemShortcut.Key = keyData AndAlso it.Enabled AndAlso it.IsShown Then
                    it.PerformClick()
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>Adds the tool strip items of the links (a separator before each group start).</summary>
        Friend Shared Sub AddLinks(target As ToolStripItemCollection, links As IEnumerable(Of LinkPersistInfo), inMenu As Boolean)
            Dim first = True
            For Each l In links
                If l.Item Is Nothing Then Continue For
                If l.BeginGroup AndAlso Not first Then target.Add(New ToolStripSeparator)
                target.Add(l.Item.ShowIn(l, inMenu))
                first = False
            Next
        End Sub

        ''' <summary>Builds each bar's tool strip and puts it in its dock control.</summary>
        Public Sub BuildBars()
            If _form Is Nothing Then Return
            Built = True
            Dim placed As New Dictionary(Of BarDockControl, List(Of Bar))
            For Each b In Bars.OrderBy(Function(x) x.DockRow).ThenBy(Function(x) x.DockCol)
                If b.Strip IsNot Nothing Then
                    b.Strip.Parent?.Controls.Remove(b.Strip)
                    b.Strip.Dispose()
                End If
                Dim strip As ToolStrip = If(b.IsMainMenu, New MenuStrip, New ToolStrip)
                strip.Text = b.Text
                strip.GripStyle = If(b.OptionsBar.DrawDragBorder AndAlso Not b.IsMainMenu, ToolStripGripStyle.Visible, ToolStripGripStyle.Hidden)
                strip.Stretch = b.OptionsBar.UseWholeRow OrElse b.IsMainMenu
                strip.CanOverflow = Not b.OptionsBar.MultiLine
                If b.OptionsBar.MultiLine Then strip.LayoutStyle = ToolStripLayoutStyle.Flow
                strip.ImageScalingSize = New Size(16, 16)
                AddLinks(strip.Items, b.LinksPersistInfo, b.IsMainMenu)
                strip.Visible = b.Visible
                b.Strip = strip
                Dim dock As BarDockControl = Nothing
                If b.StandaloneBarDockControl IsNot Nothing AndAlso (b.DockStyle = BarDockStyle.Standalone OrElse b.DockStyle = BarDockStyle.None) Then
                    dock = b.StandaloneBarDockControl
                Else
                    Dim style = If(b.DockStyle = BarDockStyle.None OrElse b.DockStyle = BarDockStyle.Standalone, BarDockStyle.Top, b.DockStyle)
                    dock = DockControls.FirstOrDefault(Function(d) d.BarDockStyle = style)
                End If
                If dock Is Nothing Then Continue For
                If Not placed.ContainsKey(dock) Then placed(dock) = New List(Of Bar)
                placed(dock).Add(b)
            Next
            For Each kv In placed
                kv.Key.PlaceStrips(kv.Value)
            Next
        End Sub

        Public Sub SetPopupContextMenu(control As Control, menu As PopupMenu)
            If control Is Nothing Then Return
            _popupMenus(control) = menu
            If menu Is Nothing Then
                control.ContextMenuStrip = Nothing
            Else
                control.ContextMenuStrip = menu.GetStrip()
            End If
        End Sub

        Public Function GetPopupContextMenu(control As Control) As PopupMenu
            Dim m As PopupMenu = Nothing
            _popupMenus.TryGetValue(control, m)
            Return m
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            For Each it In Items
                If it.Manager Is Nothing Then it.Manager = Me
            Next
            BuildBars()
        End Sub

        Public Sub BeginUpdate()
        End Sub

        Public Sub EndUpdate()
            BuildBars()
        End Sub
    End Class

    ''' <summary>A context menu of links, shown with ShowPopup.</summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Private _strip As ContextMenuStrip

        Public Event Popup As EventHandler
        Public Event CloseUp As EventHandler
        Public Event BeforePopup As CancelEventHandler

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub New(manager As BarManager)
            Me.Manager = manager
        End Sub

        Public Property Manager As BarManager
        Public Property Name As String = ""
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public Property MenuCaption As String = ""
        Public Property ShowCaption As Boolean

        ''' <summary>The context menu strip; its items are made afresh each time it opens.</summary>
        Friend Function GetStrip() As ContextMenuStrip
            If _strip Is Nothing Then
                _strip = New ContextMenuStrip
                _strip.Items.Add(New ToolStripSeparator)
                AddHandler _strip.Opening, Sub(s, e)
                                               Dim c As New CancelEventArgs
                                               RaiseEvent BeforePopup(Me, c)
                                               If c.Cancel Then e.Cancel = True : Return
                                               For Each ti In _strip.Items.Cast(Of ToolStripItem).ToList
                                                   ti.Dispose()
                                               Next
                                               _strip.Items.Clear()
                                               If ShowCaption AndAlso MenuCaption <> "" Then
                                                   _strip.Items.Add(New ToolStripLabel(MenuCaption) With {.Font = New Font(_strip.Font, FontStyle.Bold)})
                                                   _strip.Items.Add(New ToolStripSeparator)
                                               End If
                                               BarManager.AddLinks(_strip.Items, LinksPersistInfo, True)
                                               e.Cancel = False
                                               RaiseEvent Popup(Me, EventArgs.Empty)
                                           End Sub
                AddHandler _strip.Closed, Sub() RaiseEvent CloseUp(Me, EventArgs.Empty)
            End If
            Return _strip
        End Function

        Public Sub ShowPopup(screenPoint As Point)
            GetStrip().Show(screenPoint)
        End Sub

        Public Sub ShowPopup(manager As BarManager, screenPoint As Point)
            ShowPopup(screenPoint)
        End Sub

        Public Sub HidePopup()
            If _strip IsNot Nothing Then _strip.Close()
        End Sub

        Public ReadOnly Property Visible As Boolean
            Get
                Return _strip IsNot Nothing AndAlso _strip.Visible
            End Get
        End Property

        Public Sub AddItem(item As BarItem)
            LinksPersistInfo.Add(New LinkPersistInfo(item))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A form with a bar area in its title region; here a plain XtraForm.</summary>
    Public Class ToolbarForm
        Inherits XtraEditors.XtraForm
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon

    Public Class RibbonPage
        Inherits Component

        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Visible As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking2010

    Public Enum ButtonStyle
        PushButton = 0
        CheckButton = 1
    End Enum

    Public Class BaseButtonEventArgs
        Inherits EventArgs

        Public Sub New(button As XtraEditors.ButtonPanel.IBaseButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As XtraEditors.ButtonPanel.IBaseButton
    End Class

    Public Delegate Sub BaseButtonEventHandler(sender As Object, e As BaseButtonEventArgs)

    Public Class ButtonEventArgs
        Inherits BaseButtonEventArgs

        Public Sub New(button As XtraEditors.ButtonPanel.IBaseButton)
            MyBase.New(button)
        End Sub
    End Class

    Public Delegate Sub ButtonEventHandler(sender As Object, e As ButtonEventArgs)

    Public Class WindowsUIButtonImageOptions
        Inherits XtraEditors.ButtonsPanelControl.ButtonImageOptions
    End Class

    Public Class WindowsUIButton
        Inherits XtraEditors.ButtonsPanelControl.BaseButton

        Public Sub New()
        End Sub

        Public Sub New(caption As String, useCaption As Boolean, imageOptions As WindowsUIButtonImageOptions, style As ButtonStyle, toolTip As String,
                       imageIndex As Integer, enabled As Boolean, superTip As SuperToolTip, visible As Boolean, checked As Boolean, useImage As Boolean,
                       tag As Object, groupIndex As Integer, isLeft As Boolean)
            MyBase.New(caption, useCaption, imageOptions, style, toolTip, imageIndex, enabled, superTip, visible, checked, useImage, tag, groupIndex)
        End Sub
    End Class

    Public Class WindowsUISeparator
        Inherits XtraEditors.ButtonsPanelControl.BaseButton

        Public Sub New()
        End Sub

        Public Sub New(tag As Object, visible As Boolean, groupIndex As Integer)
            Properties.Tag = tag
            Properties.Visible = visible
            Properties.GroupIndex = groupIndex
        End Sub
    End Class

    ''' <summary>A row of buttons; a press raises ButtonClick with the button.</summary>
    Public Class WindowsUIButtonPanel
        Inherits Control

        Private ReadOnly _flow As FlowLayoutPanel

        Public Event ButtonClick As ButtonEventHandler
        Public Event ButtonChecked As ButtonEventHandler

        Public Sub New()
            _flow = New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
            Controls.Add(_flow)
            AddHandler Buttons.CollectionChanged, Sub() BuildButtons()
        End Sub

        Public ReadOnly Property Buttons As New XtraEditors.ButtonsPanelControl.BaseButtonCollection
        Public Property AllowGlyphSkinning As Boolean
        Public Property UseButtonBackgroundImages As Boolean
        Public ReadOnly Property AppearanceButton As New XtraEditors.ButtonsPanelControl.BaseButtonProperties

        Private Sub BuildButtons()
            For Each c As Control In _flow.Controls.Cast(Of Control).ToList
                c.Dispose()
            Next
            _flow.Controls.Clear()
            For Each bb In Buttons
                Dim p = bb.Properties
                If TypeOf bb Is WindowsUISeparator Then
                    _flow.Controls.Add(New Label With {.Width = 2, .Height = Math.Max(Height - 8, 16), .BorderStyle = BorderStyle.Fixed3D, .Visible = p.Visible})
                    Continue For
                End If
                Dim b As New Button With {.Text = If(p.UseCaption, p.Caption, ""), .Tag = bb, .Enabled = p.Enabled, .Visible = p.Visible, .AutoSize = True,
                    .TextImageRelation = TextImageRelation.ImageAboveText, .FlatStyle = FlatStyle.Flat, .Height = Math.Max(Height - 8, 23)}
                If p.ImageOptions.Image IsNot Nothing Then b.Image = p.ImageOptions.Image
                AddHandler p.Changed, Sub()
                                          b.Text = If(p.UseCaption, p.Caption, "")
                                          b.Enabled = p.Enabled
                                          b.Visible = p.Visible
                                      End Sub
                AddHandler b.Click, Sub(s, e) RaiseEvent ButtonClick(Me, New ButtonEventArgs(CType(CType(s, Control).Tag, XtraEditors.ButtonPanel.IBaseButton)))
                _flow.Controls.Add(b)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraTab

    Public Enum TabButtons
        None = 0
        Prev = 1
        [Next] = 2
        Close = 4
        [Default] = 8
    End Enum

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub

        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

    Public Class TabPageChangingEventArgs
        Inherits TabPageChangedEventArgs

        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            MyBase.New(prevPage, page)
        End Sub

        Public Property Cancel As Boolean
    End Class

    Public Delegate Sub TabPageChangingEventHandler(sender As Object, e As TabPageChangingEventArgs)

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property HeaderActive As New AppearanceObject
        Public ReadOnly Property PageClient As New AppearanceObject
    End Class

    ''' <summary>A tab page; PageVisible False takes its tab away.</summary>
    Public Class XtraTabPage
        Inherits TabPage

        Private _pageVisible As Boolean = True

        Public Sub New()
            UseVisualStyleBackColor = True
        End Sub

        Public Property Owner As XtraTabControl
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public ReadOnly Property Appearance As New PageAppearance
        Public Property PageEnabled As Boolean = True
        Public Property Tooltip As String = ""
        Public Property ShowCloseButton As DefaultBoolean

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
        Inherits Collection(Of XtraTabPage)

        Private ReadOnly _owner As XtraTabControl

        Friend Sub New(owner As XtraTabControl)
            _owner = owner
        End Sub

        Public Sub AddRange(pages As XtraTabPage())
            For Each p In pages
                Add(p)
            Next
        End Sub

        Public Overloads Function Add(text As String) As XtraTabPage
            Dim p As New XtraTabPage With {.Text = text}
            Add(p)
            Return p
        End Function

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
        Public Event CloseButtonClick As EventHandler

        Public Sub New()
            TabPages = New XtraTabPageCollection(Me)
        End Sub

        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
        Public ReadOnly Property AppearancePage As New PageAppearance
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        Public Property HeaderButtons As TabButtons
        Public Property HeaderButtonsShowMode As Integer
        Public Property HeaderAutoFill As DefaultBoolean
        Public Property HeaderLocation As Integer
        Public Property HeaderOrientation As Integer
        Public Property PaintStyleName As String = ""
        Public Property ShowHeaderFocus As DefaultBoolean
        Public Property ShowTabHeader As DefaultBoolean
        Public Property ClosePageButtonShowMode As Integer
        Public Property BorderStyle As Integer
        Public Property MultiLine As DefaultBoolean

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

        Public Property SelectedTabPageIndex As Integer
            Get
                Return TabPages.IndexOf(SelectedTabPage)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < TabPages.Count Then SelectedTabPage = TabPages(value)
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
            _syncing = True
            Try
                SuspendLayout()
                MyBase.TabPages.Clear()
                For Each p In wanted
                    MyBase.TabPages.Add(p)
                Next
                If keep IsNot Nothing AndAlso wanted.Contains(keep) Then MyBase.SelectedTab = keep
                ResumeLayout()
            Finally
                _syncing = False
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
            Dim prev = _selected
            _selected = now
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(prev, now))
        End Sub

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            If _syncing OrElse e.Cancel Then Return
            Dim args As New TabPageChangingEventArgs(_selected, TryCast(e.TabPage, XtraTabPage))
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

        Public Sub New(button As Object, activePage As XtraTabPage)
            Me.Button = button
            Me.ActivePage = activePage
        End Sub

        Public ReadOnly Property Button As Object
        Public ReadOnly Property ActivePage As XtraTabPage
    End Class

    Public Delegate Sub CustomHeaderButtonEventHandler(sender As Object, e As CustomHeaderButtonEventArgs)

End Namespace

Namespace DevExpress.XtraSplashScreen

    ''' <summary>Shows and closes a wait form.</summary>
    Public Class SplashScreenManager
        Inherits Component

        Private Shared _form As Form

        Public Shared Sub ShowForm(formType As Type)
            CloseForm()
            _form = CType(Activator.CreateInstance(formType), Form)
            _form.Show()
            _form.Refresh()
        End Sub

        Public Shared Sub CloseForm()
            If _form Is Nothing Then Return
            _form.Close()
            _form.Dispose()
            _form = Nothing
        End Sub
    End Class

End Namespace
