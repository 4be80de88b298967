' Stand-in for the DevExpress WinForms controls: forms, panels, group boxes, labels, buttons, splitters, check lists and the HTML content control.
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

    Public Class FormIconOptions
        Private ReadOnly _form As Form
        Private _image As Image

        Friend Sub New(form As Form)
            _form = form
        End Sub

        ''' <summary>The form's icon, made from the image.</summary>
        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                Dim bmp = TryCast(value, Bitmap)
                If bmp Is Nothing Then Return
                Try
                    _form.Icon = Icon.FromHandle(New Bitmap(bmp, 16, 16).GetHicon())
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Property Icon As Icon
            Get
                Return _form.Icon
            End Get
            Set(value As Icon)
                If value IsNot Nothing Then _form.Icon = value
            End Set
        End Property
    End Class

    ''' <summary>The base form.</summary>
    Public Class XtraForm
        Inherits Form

        Public Sub New()
            IconOptions = New FormIconOptions(Me)
        End Sub

        Public ReadOnly Property IconOptions As FormIconOptions

        Private ReadOnly _barManagers As New List(Of XtraBars.BarManager)

        ''' <summary>Lets the bar manager answer its items' shortcut keys on this form.</summary>
        Friend Sub AddBarManager(manager As XtraBars.BarManager)
            If Not _barManagers.Contains(manager) Then _barManagers.Add(manager)
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            For Each m In _barManagers
                If m.ProcessShortcut(keyData) Then Return True
            Next
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    Public Class XtraUserControl
        Inherits UserControl
    End Class

    ''' <summary>A label whose Appearance sets its font, colours and alignment.</summary>
    Public Class LabelControl
        Inherits Label

        Public Sub New()
            AutoSize = True
            AddHandler Appearance.Changed, Sub() ApplyAppearance()
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject

        Private Sub ApplyAppearance()
            Appearance.ApplyTo(Me)
            If Appearance.Options.UseTextOptions Then
                Select Case Appearance.TextOptions.HAlignment
                    Case HorzAlignment.Center : TextAlign = ContentAlignment.MiddleCenter
                    Case HorzAlignment.Far : TextAlign = ContentAlignment.MiddleRight
                    Case Else : TextAlign = ContentAlignment.MiddleLeft
                End Select
            End If
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ApplyAppearance()
        End Sub
    End Class

    Public Class SimpleButtonImageOptions
        Inherits ImageOptions
    End Class

    ''' <summary>A push button with an image.</summary>
    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            AddHandler ImageOptions.Changed, Sub() ApplyImage()
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property ImageOptions As New SimpleButtonImageOptions
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' LookAndFeel is a fresh object that no code here reads, so skin and style settings have
        ''' no effect on this button. In DevExpress, the button is painted in that look and feel.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        ''' <summary>
        ''' SuperTip is only stored, so no super tooltip appears. In DevExpress, the super tooltip
        ''' shows when the pointer rests on the button.
        ''' </summary>
        Public Property SuperTip As SuperToolTip

        Private Sub ApplyImage()
            Image = ImageOptions.Image
            If Image Is Nothing Then Return
            Select Case ImageOptions.ImageToTextAlignment
                Case ImageAlignToText.MiddleCenter
                    ImageAlign = ContentAlignment.MiddleCenter
                    TextImageRelation = TextImageRelation.Overlay
                Case ImageAlignToText.TopCenter
                    TextImageRelation = TextImageRelation.ImageAboveText
                Case ImageAlignToText.RightCenter
                    TextImageRelation = TextImageRelation.TextBeforeImage
                Case Else
                    TextImageRelation = TextImageRelation.ImageBeforeText
            End Select
        End Sub
    End Class

    ''' <summary>A panel; BorderStyle takes the editor border styles.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private _borderStyle As BorderStyles

        Public Sub New()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyles)
                _borderStyle = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A box with a caption bar (text, image and header buttons) above its content.</summary>
    Public Class GroupControl
        Inherits Panel
        Implements ISupportInitialize

        Private Const CaptionHeight As Integer = 22
        Private _showCaption As Boolean = True
        Private ReadOnly _headerButtons As New List(Of CaptionButton)

        Public Event CustomButtonClick As XtraBars.Docking2010.BaseButtonEventHandler

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            MyBase.Padding = New Padding(2, CaptionHeight + 2, 2, 2)
            AddHandler CustomHeaderButtons.CollectionChanged, Sub() BuildHeaderButtons()
            AddHandler CaptionImageOptions.Changed, Sub() Invalidate()
            AddHandler AppearanceCaption.Changed, Sub() Invalidate()
        End Sub

        Public ReadOnly Property CaptionImageOptions As New ImageOptions
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public ReadOnly Property CustomHeaderButtons As New ButtonsPanelControl.BaseButtonCollection
        Public Property CustomHeaderButtonsLocation As GroupElementLocation
        ''' <summary>
        ''' GroupStyle and ContentImage are only stored, and OnPaint draws neither. In DevExpress,
        ''' GroupStyle changes how the box is drawn and ContentImage is shown in the group's content
        ''' area.
        ''' </summary>
        Public Property GroupStyle As GroupStyle
        Public Property ContentImage As Image

        Public Property ShowCaption As Boolean
            Get
                Return _showCaption
            End Get
            Set(value As Boolean)
                _showCaption = value
                MyBase.Padding = New Padding(2, If(value, CaptionHeight + 2, 2), 2, 2)
                For Each b In _headerButtons
                    b.Visible = value
                Next
                Invalidate()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                LayoutHeaderButtons()
                Invalidate()
            End Set
        End Property

        Private Sub BuildHeaderButtons()
            For Each b In _headerButtons
                Controls.Remove(b)
                b.Dispose()
            Next
            _headerButtons.Clear()
            For Each hb In CustomHeaderButtons
                Dim p = hb.Properties
                Dim b As New CaptionButton With {.Caption = p.Caption, .Glyph = p.ImageOptions.Image, .Tag = hb, .TabStop = False, .Height = CaptionHeight - 1,
                    .Enabled = p.Enabled, .Visible = p.Visible AndAlso _showCaption}
                b.Width = b.PreferredWidth()
                AddHandler p.Changed, Sub()
                                          b.Caption = p.Caption
                                          b.Invalidate()
                                          b.Enabled = p.Enabled
                                          b.Visible = p.Visible AndAlso _showCaption
                                      End Sub
                AddHandler b.Click, Sub(s, e) RaiseEvent CustomButtonClick(Me, New XtraBars.Docking2010.BaseButtonEventArgs(CType(CType(s, Control).Tag, ButtonPanel.IBaseButton)))
                _headerButtons.Add(b)
                Controls.Add(b)
            Next
            LayoutHeaderButtons()
        End Sub

        Private Sub LayoutHeaderButtons()
            If _headerButtons.Count = 0 Then Return
            Dim x As Integer
            If CustomHeaderButtonsLocation = GroupElementLocation.AfterText Then
                x = CaptionTextLeft() + TextRenderer.MeasureText(Text, CaptionFont).Width + 6
            Else
                x = Width - 4 - _headerButtons.Sum(Function(b) b.Width + 2)
            End If
            For Each b In _headerButtons
                b.Location = New Point(x, 1)
                x += b.Width + 2
            Next
        End Sub

        Private ReadOnly Property CaptionFont As Font
            Get
                Return If(AppearanceCaption.Options.UseFont AndAlso AppearanceCaption.Font IsNot Nothing, AppearanceCaption.Font, New Font(Font, FontStyle.Bold))
            End Get
        End Property

        Private Function CaptionTextLeft() As Integer
            Return If(CaptionImageOptions.Image IsNot Nothing, 26, 6)
        End Function

        ''' <summary>Lays the header buttons out on every layout: after a resize and after the form's scaling has moved them.</summary>
        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            LayoutHeaderButtons()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Using pen As New Pen(SystemColors.ControlDark)
                g.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
            End Using
            If Not _showCaption Then Return
            Dim band As New Rectangle(1, 1, Width - 2, CaptionHeight)
            Using br As New SolidBrush(If(AppearanceCaption.Options.UseBackColor, AppearanceCaption.BackColor, SystemColors.ControlLight))
                g.FillRectangle(br, band)
            End Using
            If CaptionImageOptions.Image IsNot Nothing Then g.DrawImage(CaptionImageOptions.Image, New Rectangle(5, 3, 16, 16))
            Dim fore = If(AppearanceCaption.Options.UseForeColor, AppearanceCaption.ForeColor, SystemColors.ControlText)
            TextRenderer.DrawText(g, Text, CaptionFont, New Rectangle(CaptionTextLeft(), 1, Width - CaptionTextLeft() - 4, CaptionHeight), fore,
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A horizontal or vertical line.</summary>
    Public Class SeparatorControl
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
            TabStop = False
        End Sub

        Public Property LineAlignment As Alignment

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r = DisplayRectangle
            Dim y = If(LineAlignment = Alignment.Near, r.Top, If(LineAlignment = Alignment.Far, r.Bottom - 1, r.Top + r.Height \ 2))
            e.Graphics.DrawLine(SystemPens.ControlDark, r.Left, y, r.Right, y)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SplitterControl
        Inherits Splitter
    End Class

    ''' <summary>One side of a SplitContainerControl.</summary>
    Public Class SplitGroupPanel
        Inherits Panel
        Implements ISupportInitialize

        <Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Two panels with a movable splitter between them (side by side when Horizontal).</summary>
    Public Class SplitContainerControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _splitter As Splitter
        Private _horizontal As Boolean = True
        Private _position As Integer = 100

        Public Sub New()
            Panel1 = New SplitGroupPanel
            Panel2 = New SplitGroupPanel With {.Dock = DockStyle.Fill}
            _splitter = New Splitter With {.Width = 5, .Height = 5}
            Controls.Add(Panel2)
            Controls.Add(_splitter)
            Controls.Add(Panel1)
            AddHandler _splitter.SplitterMoved, Sub()
                                                     _position = If(_horizontal, Panel1.Width, Panel1.Height)
                                                 End Sub
            ApplyLayout()
        End Sub


        Public ReadOnly Property Panel1 As SplitGroupPanel
        Public ReadOnly Property Panel2 As SplitGroupPanel

        Public Property Horizontal As Boolean
            Get
                Return _horizontal
            End Get
            Set(value As Boolean)
                _horizontal = value
                ApplyLayout()
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return _position
            End Get
            Set(value As Integer)
                _position = value
                ApplyLayout()
            End Set
        End Property

        Private Sub ApplyLayout()
            If Panel1 Is Nothing Then Return
            Panel1.Dock = If(_horizontal, DockStyle.Left, DockStyle.Top)
            _splitter.Dock = Panel1.Dock
            If _horizontal Then Panel1.Width = _position Else Panel1.Height = _position
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ApplyLayout()
        End Sub
    End Class

    ''' <summary>A checked list; Items holds CheckedListBoxItem (value, description, check state).</summary>
    Public Class CheckedListBoxControl
        Inherits CheckedListBox
        Implements ISupportInitialize

        Private _borderStyle As BorderStyles

        Public Sub New()
            CheckOnClick = True
            IntegralHeight = False
            Items = New CheckedListBoxItemCollection(Me)
        End Sub

        Public Shadows ReadOnly Property Items As CheckedListBoxItemCollection

        Friend ReadOnly Property BaseItems As ObjectCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        Public ReadOnly Property ItemCount As Integer
            Get
                Return MyBase.Items.Count
            End Get
        End Property

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyles)
                _borderStyle = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.Fixed3D)
            End Set
        End Property

        ''' <summary>
        ''' The item's Enabled value is not passed on, so a disabled item can still be checked here.
        ''' In DevExpress, a disabled item is greyed out and cannot be checked.
        ''' </summary>
        Friend Sub AddItem(item As CheckedListBoxItem)
            MyBase.Items.Add(item, item.CheckState)
        End Sub

        Public Sub CheckAll()
            For i = 0 To MyBase.Items.Count - 1
                SetItemChecked(i, True)
            Next
        End Sub

        Public Sub UnCheckAll()
            For i = 0 To MyBase.Items.Count - 1
                SetItemChecked(i, False)
            Next
        End Sub

        Protected Overrides Sub OnItemCheck(ice As ItemCheckEventArgs)
            MyBase.OnItemCheck(ice)
            Dim it = TryCast(MyBase.Items(ice.Index), CheckedListBoxItem)
            If it IsNot Nothing Then it.CheckState = ice.NewValue
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckedListBoxItemCollection
        Implements IEnumerable

        Private ReadOnly _owner As CheckedListBoxControl

        Friend Sub New(owner As CheckedListBoxControl)
            _owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _owner.BaseItems.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As CheckedListBoxItem
            Get
                Return CType(_owner.BaseItems(index), CheckedListBoxItem)
            End Get
        End Property

        Public Function Add(item As CheckedListBoxItem) As Integer
            _owner.AddItem(item)
            Return Count - 1
        End Function

        Public Function Add(value As Object, description As String, checkState As CheckState, enabled As Boolean) As Integer
            Return Add(New CheckedListBoxItem(value, description, checkState, enabled))
        End Function

        Public Sub AddRange(items As CheckedListBoxItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _owner.BaseItems.GetEnumerator()
        End Function
    End Class

    Public Class HtmlTemplate
        Public Property Template As String = ""
        ''' <summary>
        ''' Styles is never read, so no CSS is applied. In DevExpress, these styles are applied to
        ''' the template's markup.
        ''' </summary>
        Public Property Styles As String = ""
    End Class

    ''' <summary>Shows HtmlTemplate.Template as plain text, with ${Field} filled from DataContext (the first item of a list).</summary>
    Public Class HtmlContentControl
        Inherits Control
        Implements ISupportInitialize

        Private _dataContext As Object

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            BackColor = SystemColors.Window
        End Sub

        Public ReadOnly Property HtmlTemplate As New HtmlTemplate

        Public Property DataContext As Object
            Get
                Return _dataContext
            End Get
            Set(value As Object)
                _dataContext = value
                Invalidate()
            End Set
        End Property

        Private Function FieldValue(name As String) As String
            Dim src = _dataContext
            If TypeOf src Is IEnumerable AndAlso Not TypeOf src Is String Then
                src = CType(src, IEnumerable).Cast(Of Object).FirstOrDefault
            End If
            If src Is Nothing Then Return ""
            Dim pd = TypeDescriptor.GetProperties(src).Find(name, True)
            If pd Is Nothing Then Return ""
            Dim v = pd.GetValue(src)
            Return If(v Is Nothing, "", v.ToString)
        End Function

        ''' <summary>The template's lines: each innermost element is a cell (empty ones too); a line ends where a block holding other blocks closes.</summary>
        Friend Function GetLines() As List(Of List(Of String))
            Dim filled = Regex.Replace(If(HtmlTemplate.Template, ""), "\$\{(\w+)\}", Function(m) FieldValue(m.Groups(1).Value))
            Dim lines As New List(Of List(Of String))
            Dim current As New List(Of String)
            Dim innermost = False
            Dim text As New Text.StringBuilder
            For Each m As Match In Regex.Matches(filled, "<(/?)(\w+)[^>]*?(/?)>|([^<]+)")
                If m.Groups(4).Success Then
                    text.Append(Net.WebUtility.HtmlDecode(m.Groups(4).Value))
                ElseIf m.Groups(2).Value.ToLowerInvariant = "br" OrElse m.Groups(3).Value = "/" Then
                    Continue For
                ElseIf m.Groups(1).Value = "/" Then
                    If innermost Then
                        current.Add(text.ToString.Trim)
                    ElseIf current.Count > 0 Then
                        lines.Add(current)
                        current = New List(Of String)
                    End If
                    innermost = False
                    text.Clear()
                Else
                    innermost = True
                    text.Clear()
                End If
            Next
            If current.Count > 0 Then lines.Add(current)
            Return lines
        End Function

        ''' <summary>
        ''' Each line is painted as a row and each cell as a column at least 60 px wide. When a row
        ''' has more than one cell, cells 0, 2, 4 and so on are drawn bold. DevExpress instead lays
        ''' the elements out by their HTML and CSS.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim lines = GetLines()
            Dim cols = If(lines.Count = 0, 1, Math.Max(1, lines.Max(Function(l) l.Count)))
            Dim colWidth = Math.Max(60, (Width - 24) \ cols)
            Dim y = 12
            Using bold As New Font(Font, FontStyle.Bold)
                For Each l In lines
                    For i = 0 To l.Count - 1
                        TextRenderer.DrawText(e.Graphics, l(i), If(i Mod 2 = 0 AndAlso l.Count > 1, bold, Font), New Rectangle(12 + i * colWidth, y, colWidth - 6, Font.Height + 4), ForeColor, TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                    Next
                    y += Font.Height + 12
                Next
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A small button that draws its own caption and image (Mono leaves the text out of buttons shorter than a text line).</summary>
    Friend Class CaptionButton
        Inherits Button

        Public Sub New()
            FlatStyle = FlatStyle.Flat
            FlatAppearance.BorderColor = SystemColors.ControlDark
            BackColor = SystemColors.ControlLight
        End Sub

        Public Property Caption As String = ""
        Public Property Glyph As Image

        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            Dim r = ClientRectangle
            r.Inflate(-2, -1)
            If Glyph IsNot Nothing Then
                Dim gs = Math.Min(16, Math.Min(r.Height, Glyph.Height))
                Dim gx = If(Caption = "", r.Left + (r.Width - gs) \ 2, r.Left + 1)
                pevent.Graphics.DrawImage(Glyph, New Rectangle(gx, r.Top + (r.Height - gs) \ 2, gs, gs))
                If Caption <> "" Then r = New Rectangle(gx + gs + 2, r.Top, r.Right - gx - gs - 2, r.Height)
            End If
            If Caption <> "" Then
                TextRenderer.DrawText(pevent.Graphics, Caption, Font, r, If(Enabled, ForeColor, SystemColors.GrayText),
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPadding)
            End If
        End Sub

        Friend Function PreferredWidth() As Integer
            Return TextRenderer.MeasureText(Caption, Font).Width + If(Glyph IsNot Nothing, 20, 0) + 10
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.ButtonPanel

    ''' <summary>A button of a button panel or a group's header.</summary>
    Public Interface IBaseButton
        ReadOnly Property Properties As ButtonsPanelControl.BaseButtonProperties
    End Interface

End Namespace

Namespace DevExpress.XtraEditors.ButtonsPanelControl

    Public Class ButtonImageOptions
        Inherits ImageOptions
    End Class

    Public Class BaseButtonProperties
        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visible As Boolean = True

        ''' <summary>Raised when Caption, Enabled or Visible change, so the shown button follows.</summary>
        Public Event Changed As EventHandler

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Checked As Boolean
        Friend Property UseCaption As Boolean = True
        Public Property ToolTip As String = ""
        Public Property Tag As Object
        Public Property GroupIndex As Integer = -1
        Public Property ImageIndex As Integer = -1
        Public Property Style As XtraBars.Docking2010.ButtonStyle
        Public Property SuperTip As SuperToolTip
        Public Property ImageOptions As ImageOptions = New ImageOptions
    End Class

    Public Class BaseButton
        Implements ButtonPanel.IBaseButton

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The useImage argument is ignored. UseCaption is stored, but the header button shows its
        ''' caption whatever UseCaption holds. In DevExpress, a false UseCaption hides the caption.
        ''' </summary>
        Public Sub New(caption As String, useCaption As Boolean, imageOptions As ImageOptions, style As XtraBars.Docking2010.ButtonStyle, toolTip As String,
                       imageIndex As Integer, enabled As Boolean, superTip As SuperToolTip, visible As Boolean, checked As Boolean, useImage As Boolean,
                       tag As Object, groupIndex As Integer)
            With Properties
                .Caption = caption
                .UseCaption = useCaption
                If imageOptions IsNot Nothing Then .ImageOptions = imageOptions
                .Style = style
                .ToolTip = toolTip
                .ImageIndex = imageIndex
                .Enabled = enabled
                .SuperTip = superTip
                .Visible = visible
                .Checked = checked
                .Tag = tag
                .GroupIndex = groupIndex
            End With
        End Sub

        Public ReadOnly Property Properties As New BaseButtonProperties Implements ButtonPanel.IBaseButton.Properties

        Public Property Caption As String
            Get
                Return Properties.Caption
            End Get
            Set(value As String)
                Properties.Caption = value
            End Set
        End Property
    End Class

    Public Class GroupBoxButton
        Inherits BaseButton

        Public Sub New()
        End Sub

        Public Sub New(caption As String, useCaption As Boolean, imageOptions As ButtonImageOptions, style As XtraBars.Docking2010.ButtonStyle, toolTip As String,
                       imageIndex As Integer, enabled As Boolean, superTip As SuperToolTip, visible As Boolean, checked As Boolean, useImage As Boolean,
                       tag As Object, groupIndex As Integer)
            MyBase.New(caption, useCaption, imageOptions, style, toolTip, imageIndex, enabled, superTip, visible, checked, useImage, tag, groupIndex)
        End Sub
    End Class

    Public Class BaseButtonCollection
        Inherits NotifyingCollection(Of ButtonPanel.IBaseButton)
    End Class

End Namespace
