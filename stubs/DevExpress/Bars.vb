' Stand-in for the DevExpress WinForms controls: bar manager, bars, bar items, popup menus (shown as WinForms tool strips) and the Windows-UI button panel.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars

    ''' <summary>
    ''' This stub has no OnlyInCustomizing member, which DevExpress defines with value 2. IsShown
    ''' treats OnlyInRuntime exactly like Always.
    ''' </summary>
    Public Enum BarItemVisibility
        Always = 0
        Never = 1
        OnlyInRuntime = 3
    End Enum

    ''' <summary>
    ''' DevExpress also defines CaptionInMenu (value 2); this stub has no such member.
    ''' </summary>
    Public Enum BarItemPaintStyle
        [Standard] = 0
        Caption = 1
        CaptionGlyph = 3
    End Enum

    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        Glyph = 2
        PaintStyle = 4
        Width = 8
    End Enum

    Public Enum BarDockStyle
        None = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
        Standalone = 5
    End Enum

    Public Class BarShortcut
        Public Sub New()
            Me.New(Keys.None)
        End Sub

        Public Sub New(key As Keys)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As Keys

        Friend ReadOnly Property IsExist As Boolean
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

        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarItemAppearances
        Public ReadOnly Property Normal As New AppearanceObject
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

        Public Sub New()
            AddHandler ImageOptions.Changed, Sub() Refresh()
        End Sub

        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property Tag As Object
        Public Property SuperTip As SuperToolTip
        Public Property PaintStyle As BarItemPaintStyle
        Public Property ItemShortcut As BarShortcut = BarShortcut.Empty
        Public Property VisibleInSearchMenu As Boolean = True
        Public Property Manager As BarManager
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

        Friend ReadOnly Property IsShown As Boolean
            Get
                Return _visibility = BarItemVisibility.Always OrElse _visibility = BarItemVisibility.OnlyInRuntime
            End Get
        End Property

        ''' <summary>Raises ItemClick as a click on the item would.</summary>
        Public Sub PerformClick()
            PerformClick(Nothing)
        End Sub

        Friend Sub PerformClick(link As BarItemLink)
            If Not _enabled Then Return
            Dim args As New ItemClickEventArgs(Me)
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
            Dim tip = If(SuperTip IsNot Nothing, SuperTip.ToString, "")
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

        Public Property AllowDrawArrow As DefaultBoolean
    End Class

    ''' <summary>A drop-down that lists its links.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public Property AllowDrawArrow As DefaultBoolean

        Friend Overrides Function CreateStripItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim dd As ToolStripDropDownItem
            If inMenu Then dd = New ToolStripMenuItem Else dd = New ToolStripDropDownButton With {.ShowDropDownArrow = AllowDrawArrow <> DefaultBoolean.False}
            dd.DropDownItems.Add(New ToolStripSeparator)
            AddHandler dd.DropDownOpening, Sub()
                                               ' Opening the menu is the sub item's click: its handler may set the items first.
                                               PerformClick(link)
                                               dd.DropDownItems.Clear()
                                               BarManager.AddLinks(dd.DropDownItems, LinksPersistInfo, True)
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
        Friend Property BeginGroup As Boolean
        Public Property Visible As Boolean = True
        Public Property PaintStyle As BarItemPaintStyle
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

        ''' <summary>
        ''' userDefine is ignored in this stub: a link's PaintStyle is used whenever it is not
        ''' Standard. In DevExpress, userDefine flags which of the link's own settings override the
        ''' item's.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            MyBase.New(item)
            Me.PaintStyle = paintStyle
        End Sub

        ''' <summary>
        ''' keyTip, mostRecentlyUsed, allowed, imageOptions and userDefine are dropped in this stub,
        ''' while DevExpress keeps them on the link.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, keyTip As String, visible As Boolean, mostRecentlyUsed As Boolean, allowed As Boolean, width As Integer, imageOptions As Object, paintStyle As BarItemPaintStyle)
            MyBase.New(item)
            Me.Visible = visible
            Me.Width = width
            Me.PaintStyle = paintStyle
        End Sub
    End Class

    Public Class LinksInfo
        Inherits ItemCollection(Of LinkPersistInfo)
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property DrawBorder As Boolean = True
        Public Property UseWholeRow As Boolean
        Public Property MultiLine As Boolean
        Public Property RotateWhenVertical As Boolean = True
    End Class

    ''' <summary>A tool bar: its links shown as a ToolStrip in its dock control.</summary>
    Public Class Bar
        Private _visible As Boolean = True
        Private _text As String = ""

        Public Sub New()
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

        ''' <summary>The tool strip showing this bar, once built.</summary>
        Friend Property Strip As ToolStrip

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

        Friend ReadOnly Property IsMainMenu As Boolean
            Get
                Return Manager IsNot Nothing AndAlso Manager.MainMenu Is Me
            End Get
        End Property
    End Class

    Public Class BarsCollection
        Inherits ItemCollection(Of Bar)

        Public Overloads ReadOnly Property Item(name As String) As Bar
            Get
                Return Me.FirstOrDefault(Function(b) b.BarName = name)
            End Get
        End Property
    End Class

    Public Class BarItems
        Inherits ItemCollection(Of BarItem)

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

        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
        End Sub

        ''' <summary>
        ''' This constructor does not store the manager in this stub; the item only gets it when
        ''' EndInit fills in items that have none.
        ''' </summary>
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As New BarsCollection
        Public ReadOnly Property Items As New BarItems
        Public ReadOnly Property DockControls As New BarDockControls
        Public Property MaxItemId As Integer
        Public Property MainMenu As Bar
        ''' <summary>
        ''' These two flags are only stored in this stub, which offers no customization. In
        ''' DevExpress they enable the bar customization window and the quick-customization menu.
        ''' </summary>
        Public Property AllowCustomization As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True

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
        Friend Function ProcessShortcut(keyData As Keys) As Boolean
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
        Friend Sub BuildBars()
            ' Unlike DevExpress, which paints its own bars, this stub shows each bar as a WinForms
            ' ToolStrip, or a MenuStrip for the main menu, and rebuilds all of them on each call.
            ' A bar docked None or Standalone with no standalone control goes to the top dock
            ' instead of floating, so FloatLocation and FloatSize have no effect.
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
            control.ContextMenuStrip = menu?.GetStrip()
        End Sub

        ''' <summary>
        ''' BeginInit does nothing in this stub; bars are built only in EndInit or when the form's
        ''' handle is created.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each it In Items
                If it.Manager Is Nothing Then it.Manager = Me
            Next
            BuildBars()
        End Sub

    End Class

    ''' <summary>A context menu of links, shown with ShowPopup.</summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Private _strip As ContextMenuStrip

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

        ''' <summary>The context menu strip; its items are made afresh each time it opens.</summary>
        Friend Function GetStrip() As ContextMenuStrip
            If _strip Is Nothing Then
                _strip = New ContextMenuStrip
                _strip.Items.Add(New ToolStripSeparator)
                AddHandler _strip.Opening, Sub(s, e)
                                               For Each ti In _strip.Items.Cast(Of ToolStripItem).ToList
                                                   ti.Dispose()
                                               Next
                                               _strip.Items.Clear()
                                               BarManager.AddLinks(_strip.Items, LinksPersistInfo, True)
                                               e.Cancel = False
                                           End Sub
            End If
            Return _strip
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon

    Public Class RibbonPage
        Inherits Component

        Public Property Name As String = ""
        Public Property Text As String = ""
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking2010

    Public Enum ButtonStyle
        PushButton = 0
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

        ''' <summary>
        ''' isLeft and imageIndex are ignored in this stub, so every button is laid out in one
        ''' left-to-right flow. DevExpress puts IsLeft buttons at the panel's left side.
        ''' </summary>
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

        Public Sub New()
            _flow = New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
            Controls.Add(_flow)
            AddHandler Buttons.CollectionChanged, Sub() BuildButtons()
        End Sub

        Public ReadOnly Property Buttons As New XtraEditors.ButtonsPanelControl.BaseButtonCollection
        ''' <summary>
        ''' Stored only in this stub; DevExpress tints button glyphs with the skin's colours when
        ''' this is set.
        ''' </summary>
        Public Property AllowGlyphSkinning As Boolean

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
