' Stand-in for the DevExpress WinForms controls: the editors (BaseEdit, TextEdit, ButtonEdit, LookUpEdit, ComboBoxEdit, DateEdit, CheckEdit, MemoEdit, PictureEdit, RadioGroup).
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum ImageAlignToText
        None = 0
        RightCenter = 5
        TopCenter = 8
        MiddleCenter = 13
    End Enum

    Public Enum Alignment
        [Default] = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    ''' <summary>Base of the editors: a control holding WinForms parts, with EditValue and Properties (its repository item).</summary>
    Public Class BaseEdit
        Inherits Control
        Implements ISupportInitialize

        Private _properties As RepositoryItem
        Private _editValue As Object

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 20)
            End Get
        End Property

        Protected Overridable Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItem
        End Function

        Public ReadOnly Property Properties As RepositoryItem
            Get
                If _properties Is Nothing Then AssignProperties(CreateRepositoryItem())
                Return _properties
            End Get
        End Property

        ''' <summary>Makes the item this editor's settings.</summary>
        Friend Sub AssignProperties(item As RepositoryItem)
            If _properties IsNot Nothing Then RemoveHandler _properties.PropertiesChanged, AddressOf PropertiesChangedHandler
            _properties = item
            AddHandler item.PropertiesChanged, AddressOf PropertiesChangedHandler
            ApplyProperties()
        End Sub

        Private Sub PropertiesChangedHandler(sender As Object, e As EventArgs)
            ApplyProperties()
        End Sub

        ''' <summary>Shows the settings of Properties on the WinForms parts.</summary>
        Protected Overridable Sub ApplyProperties()
        End Sub

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                SetEditValue(value, True)
            End Set
        End Property

        ''' <summary>Sets the value; refreshText False when the value came from the text being typed.</summary>
        Protected Sub SetEditValue(value As Object, refreshText As Boolean)
            If Object.Equals(value, _editValue) Then
                If refreshText Then UpdateDisplay()
                Return
            End If
            _editValue = value
            If refreshText Then UpdateDisplay()
            OnEditValueChanged()
        End Sub

        Protected Overridable Sub OnEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            Properties.RaiseEditValueChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Shows EditValue on the WinForms parts.</summary>
        Protected Overridable Sub UpdateDisplay()
        End Sub

        Friend Overridable Function GetDisplayText(value As Object) As String
            Return Properties.GetDisplayText(value)
        End Function

        Public Property EnterMoveNextControl As Boolean
        ''' <summary>
        ''' MenuManager is only stored in this stub and never read, so no context menu comes from
        ''' it, unlike DevExpress, where the assigned menu manager supplies the editor's context
        ''' menu.
        ''' </summary>
        Public Property MenuManager As Object

        Private Shared ReadOnly Tips As New ToolTip
        Private _toolTip As String = ""

        ''' <summary>The hint shown while the mouse rests on the editor.</summary>
        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(value As String)
                _toolTip = If(value, "")
                If InnerControl IsNot Nothing Then Tips.SetToolTip(InnerControl, _toolTip)
                Tips.SetToolTip(Me, _toolTip)
            End Set
        End Property

        ''' <summary>TabStop False keeps the editor's box out of the tab order.</summary>
        Protected Overrides Sub OnTabStopChanged(e As EventArgs)
            MyBase.OnTabStopChanged(e)
            If InnerControl IsNot Nothing Then InnerControl.TabStop = TabStop
        End Sub

        ''' <summary>The WinForms control that takes the focus and the keys.</summary>
        Protected Overridable ReadOnly Property InnerControl As Control
            Get
                Return Nothing
            End Get
        End Property

        ''' <summary>Passes the keys, clicks and focus of a part on as this editor's own.</summary>
        Protected Sub HookInner(c As Control)
            AddHandler c.KeyDown, AddressOf InnerKeyDown
            AddHandler c.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler c.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler c.Click, Sub(s, e) OnClick(e)
            AddHandler c.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler c.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler c.MouseUp, Sub(s, e) OnMouseUp(e)
        End Sub

        Private Sub InnerKeyDown(sender As Object, e As KeyEventArgs)
            OnKeyDown(e)
            If e.Handled Then Return
            ProcessEditorKey(e)
            If e.Handled Then Return
            Dim multiline = TypeOf sender Is TextBoxBase AndAlso CType(sender, TextBoxBase).Multiline
            If EnterMoveNextControl AndAlso Not multiline AndAlso e.KeyCode = Keys.Enter AndAlso e.Modifiers = Keys.None Then
                Dim root As Control = If(CType(FindForm(), Control), TopLevelControl)
                If root IsNot Nothing Then root.SelectNextControl(CType(sender, Control), True, True, True, True)
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        End Sub

        ''' <summary>Keys the editor answers itself (buttons' shortcuts, opening the drop-down).</summary>
        Protected Overridable Sub ProcessEditorKey(e As KeyEventArgs)
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Dim c = InnerControl
            If c IsNot Nothing AndAlso c.CanFocus Then c.Focus()
        End Sub

        Public Overrides ReadOnly Property Focused As Boolean
            Get
                Return MyBase.Focused OrElse ContainsFocus
            End Get
        End Property

        Public Overridable Sub SelectAll()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ApplyProperties()
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            ApplyProperties()
        End Sub
    End Class

    ''' <summary>A one-line text editor built on a TextBox.</summary>
    Public Class TextEdit
        Inherits BaseEdit

        Protected ReadOnly TextBox As TextBox
        Private _updating As Boolean

        Public Sub New()
            TextBox = New PromptTextBox(Me) With {.BorderStyle = BorderStyle.FixedSingle}
            Controls.Add(TextBox)
            HookInner(TextBox)
            AddHandler TextBox.TextChanged, AddressOf InnerTextChanged
            AddHandler TextBox.Enter, AddressOf InnerEnter
            AddHandler TextBox.Leave, AddressOf InnerLeave
            AddHandler TextBox.KeyPress, AddressOf InnerKeyPress
            ApplyProperties()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemTextEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property InnerControl As Control
            Get
                Return TextBox
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            If TextBox Is Nothing Then Return
            Dim p = Properties
            TextBox.ReadOnly = p.ReadOnly OrElse TextIsReadOnly()
            ' Properties.MaxLength of 0 caps the box at 32767 characters in this stub, unlike
            ' DevExpress, where a MaxLength of 0 means the length is not limited.
            TextBox.MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
            TextBox.CharacterCasing = p.CharacterCasing
            TextBox.BorderStyle = If(p.BorderStyle = BorderStyles.NoBorder, BorderStyle.None, BorderStyle.FixedSingle)
            TextBox.TextAlign = p.Appearance.GetTextAlignment()
            TextBox.Font = If(p.Appearance.Options.UseFont AndAlso p.Appearance.Font IsNot Nothing, p.Appearance.Font, Font)
            ApplyColors()
            TextBox.Invalidate()
        End Sub

        Private Sub ApplyColors()
            Dim p = Properties
            Dim back = If(p.Appearance.Options.UseBackColor AndAlso Not p.Appearance.BackColor.IsEmpty, p.Appearance.BackColor, If(Enabled, SystemColors.Window, SystemColors.Control))
            If back.A < 255 Then back = If(Parent IsNot Nothing, Parent.BackColor, SystemColors.Control)
            TextBox.BackColor = back
            TextBox.ForeColor = If(p.Appearance.Options.UseForeColor AndAlso Not p.Appearance.ForeColor.IsEmpty, p.Appearance.ForeColor, SystemColors.WindowText)
        End Sub

        ''' <summary>True when the text can not be typed (look-ups, DisableTextEditor).</summary>
        Protected Overridable Function TextIsReadOnly() As Boolean
            Return False
        End Function

        Public Overrides Property Text As String
            Get
                If TextBox Is Nothing Then Return MyBase.Text
                Return TextBox.Text
            End Get
            Set(value As String)
                If TextBox Is Nothing Then
                    MyBase.Text = value
                    Return
                End If
                TextBox.Text = If(value, "")
            End Set
        End Property

        ''' <summary>Puts text in the box without taking it back as a typed value.</summary>
        Protected Sub SetDisplayText(value As String)
            _updating = True
            Try
                TextBox.Text = If(value, "")
            Finally
                _updating = False
            End Try
        End Sub

        Protected Overrides Sub UpdateDisplay()
            If TextBox Is Nothing Then Return
            Dim v = EditValue
            If TypeOf v Is String AndAlso TextBox.Focused Then
                SetDisplayText(CStr(v))
            Else
                SetDisplayText(GetDisplayText(v))
            End If
        End Sub

        Friend Overrides Function GetDisplayText(value As Object) As String
            If TypeOf value Is String Then Return CStr(value)
            Return MyBase.GetDisplayText(value)
        End Function

        ''' <summary>The value for typed text.</summary>
        Protected Overridable Function ParseText(text As String) As Object
            If Properties.MaskSettings.IsNumeric Then
                Dim d As Decimal
                If Decimal.TryParse(text, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, d) Then Return d
                If text.Trim = "" Then Return If(CStr(Properties.MaskSettings.Get("MaskManagerSignature")) = "allowNull=False", CObj(0D), Nothing)
                Return EditValue
            End If
            Return text
        End Function

        Private Sub InnerTextChanged(sender As Object, e As EventArgs)
            If Not _updating Then SetEditValue(ParseText(TextBox.Text), False)
            OnTextChanged(e)
        End Sub

        Private Sub InnerKeyPress(sender As Object, e As KeyPressEventArgs)
            If TextBox.ReadOnly OrElse Char.IsControl(e.KeyChar) Then Return
            If Properties.MaskSettings.IsNumeric Then
                Dim nf = Globalization.CultureInfo.CurrentCulture.NumberFormat
                If Not Char.IsDigit(e.KeyChar) AndAlso Not nf.NumberDecimalSeparator.Contains(e.KeyChar) AndAlso
                   Not nf.NumberGroupSeparator.Contains(e.KeyChar) AndAlso e.KeyChar <> "-"c Then e.Handled = True
            ElseIf SimpleMask() <> "" Then
                e.Handled = True
                TypeSimpleMask(e.KeyChar)
            End If
        End Sub

        ''' <summary>The simple mask the typed characters go through; "" for none.</summary>
        Protected Overridable Function SimpleMask() As String
            Return If(Properties.Mask.MaskType = Mask.MaskType.Simple, Properties.Mask.EditMask, "")
        End Function

        ''' <summary>Types a character through a simple mask ("00/00/0000") over the text at the caret, as a MaskedTextBox does: 0 and 9 take
        ''' digits, L and ? letters, the rest are literals (/ and : the culture's separators) put in as the caret passes them; a selection
        ''' reaching the end is cleared first. A separator typed inside a part ends it, its characters so far padded with zeros ("5." is "05.").</summary>
        Private Sub TypeSimpleMask(c As Char)
            Dim m = SimpleMask()
            Dim dtf = Globalization.CultureInfo.CurrentCulture.DateTimeFormat
            Dim pos = TextBox.SelectionStart
            Dim t = TextBox.Text
            If pos + TextBox.SelectionLength >= t.Length Then t = t.Substring(0, pos)
            Dim yer = Function(i As Integer) i >= 0 AndAlso i < m.Length AndAlso "09#L?Aa&C".IndexOf(m(i)) >= 0
            If Char.IsPunctuation(c) AndAlso yer(pos) AndAlso yer(pos - 1) Then
                Dim bas = pos, son = pos
                Do While yer(bas - 1) : bas -= 1 : Loop
                Do While yer(son) : son += 1 : Loop
                If son < m.Length Then
                    t = t.Substring(0, bas) & t.Substring(bas, pos - bas).PadLeft(son - bas, "0"c) & If(son < t.Length, t.Substring(son), "")
                    pos = son
                End If
            End If
            Do While pos < m.Length AndAlso Not yer(pos)
                Dim literal = If(m(pos) = "/"c, dtf.DateSeparator(0), If(m(pos) = ":"c, dtf.TimeSeparator(0), m(pos)))
                If pos = t.Length Then t &= literal
                pos += 1
                If literal = c OrElse Char.IsPunctuation(c) Then
                    PutMaskText(t, pos)
                    Return
                End If
            Loop
            If pos >= m.Length Then Return
            Dim fits = True
            Select Case m(pos)
                Case "0"c, "9"c, "#"c : fits = Char.IsDigit(c)
                Case "L"c, "?"c : fits = Char.IsLetter(c)
                Case "A"c, "a"c : fits = Char.IsLetterOrDigit(c)
            End Select
            If Not fits Then Return
            PutMaskText(t.Substring(0, pos) & c & If(pos + 1 < t.Length, t.Substring(pos + 1), ""), pos + 1)
        End Sub

        Private Sub PutMaskText(t As String, caret As Integer)
            TextBox.Text = t
            TextBox.Select(caret, 0)
        End Sub

        ''' <summary>A masked box is entered with its text selected, so what is typed replaces it (a click then puts the caret).</summary>
        Protected Overridable Sub InnerEnter(sender As Object, e As EventArgs)
            If Properties.MaskSettings.IsNumeric OrElse Properties.Mask.EditMask <> "" OrElse SimpleMask() <> "" Then TextBox.SelectAll()
        End Sub

        Protected Overridable Sub InnerLeave(sender As Object, e As EventArgs)
            If Not TypeOf EditValue Is String Then UpdateDisplay()
        End Sub

        Public Overrides Sub SelectAll()
            TextBox.SelectAll()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            ApplyProperties()
        End Sub

        ''' <summary>Puts the box between the buttons, a one-line box in the middle of a taller editor.</summary>
        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If TextBox Is Nothing Then Return
            Dim l = 0, r = Width
            For Each c As Control In Controls
                If c Is TextBox OrElse Not c.Visible Then Continue For
                If c.Dock = DockStyle.Left Then l = Math.Max(l, c.Right)
                If c.Dock = DockStyle.Right Then r = Math.Min(r, c.Left)
            Next
            If TextBox.Multiline Then
                TextBox.SetBounds(l, 0, Math.Max(0, r - l), Height)
            Else
                TextBox.SetBounds(l, Math.Max(0, (Height - TextBox.Height) \ 2), Math.Max(0, r - l), TextBox.Height)
            End If
        End Sub

        ''' <summary>The editor's colours are its appearance's (Properties.Appearance), so the box keeps what the program set.</summary>
        Public Overrides Property ForeColor As Color
            Get
                Return MyBase.ForeColor
            End Get
            Set(value As Color)
                MyBase.ForeColor = value
                Properties.Appearance.ForeColor = value
            End Set
        End Property

        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(value As Color)
                MyBase.BackColor = value
                Properties.Appearance.BackColor = value
            End Set
        End Property

        Protected Overrides Sub OnForeColorChanged(e As EventArgs)
            MyBase.OnForeColorChanged(e)
            If TextBox IsNot Nothing Then TextBox.ForeColor = ForeColor
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            If TextBox IsNot Nothing AndAlso BackColor.A = 255 Then TextBox.BackColor = BackColor
        End Sub
    End Class

    ''' <summary>The box of a text editor. While it is empty it draws the editor's null-value prompt grey over itself (not while focused
    ''' unless ShowNullValuePromptWhenFocused); the prompt is never its text, so the first key typed replaces it.</summary>
    Friend Class PromptTextBox
        Inherits TextBox

        Private ReadOnly _editor As TextEdit

        Public Sub New(editor As TextEdit)
            _editor = editor
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            Const WM_PAINT = &HF
            Dim p = _editor.Properties
            If m.Msg <> WM_PAINT OrElse TextLength > 0 OrElse p.NullValuePrompt = "" OrElse (Focused AndAlso Not p.ShowNullValuePromptWhenFocused) Then Return
            Using g = CreateGraphics()
                TextRenderer.DrawText(g, p.NullValuePrompt, Font, ClientRectangle, p.NullValuePromptForeColor, TextFormatFlags.TextBoxControl Or TextFormatFlags.EndEllipsis)
            End Using
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub
    End Class

    ''' <summary>A multi-line text editor.</summary>
    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            TextBox.Multiline = True
            TextBox.AcceptsReturn = True
            TextBox.ScrollBars = ScrollBars.Vertical
            TextBox.WordWrap = True
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemMemoEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 96)
            End Get
        End Property

    End Class

    ''' <summary>A text editor with the buttons of Properties.Buttons beside it; a press raises ButtonClick with the button.</summary>
    Public Class ButtonEdit
        Inherits TextEdit

        Private ReadOnly _rightPanel As FlowLayoutPanel
        Private ReadOnly _leftPanel As FlowLayoutPanel

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            _rightPanel = New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .WrapContents = False, .Margin = Padding.Empty, .Padding = Padding.Empty}
            _leftPanel = New FlowLayoutPanel With {.Dock = DockStyle.Left, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .WrapContents = False, .Margin = Padding.Empty, .Padding = Padding.Empty}
            Controls.Add(_rightPanel)
            Controls.Add(_leftPanel)
            ApplyProperties()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemButtonEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Protected Overrides Function TextIsReadOnly() As Boolean
            Return Properties.TextEditStyle <> TextEditStyles.Standard
        End Function

        ''' <summary>True for the button that opens the editor's drop-down.</summary>
        Protected Overridable Function IsDropDownButton(button As EditorButton) As Boolean
            Return False
        End Function

        ''' <summary>Buttons shown when Properties.Buttons is empty (a drop-down button for popup editors).</summary>
        Protected Overridable Function DefaultButtons() As EditorButton()
            ' A plain ButtonEdit gets no fallback button here. In DevExpress, a new ButtonEdit
            ' already holds one ellipsis button in Properties.Buttons.
            Return {}
        End Function

        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            If _rightPanel Is Nothing Then Return
            If TextBox IsNot Nothing AndAlso TextIsReadOnly() AndAlso Not Properties.ReadOnly AndAlso Not Properties.Appearance.Options.UseBackColor Then TextBox.BackColor = If(Enabled, SystemColors.Window, SystemColors.Control)
            TextBox.Visible = Properties.TextEditStyle <> TextEditStyles.HideTextEditor
            BuildButtons()
        End Sub

        ''' <summary>Shows one small button per visible editor button; existing buttons are updated in place (a button may be changed from its own click).</summary>
        Private Sub BuildButtons()
            Dim list As IEnumerable(Of EditorButton) = Properties.Buttons
            If Properties.Buttons.Count = 0 Then list = DefaultButtons()
            Dim shown = _rightPanel.Controls.Cast(Of Control).Concat(_leftPanel.Controls.Cast(Of Control)).Cast(Of CaptionButton).ToList
            If Not shown.Select(Function(b) b.Tag).SequenceEqual(list) Then
                For Each c In shown
                    c.Parent.Controls.Remove(c)
                    If IsHandleCreated Then BeginInvoke(New Action(AddressOf c.Dispose)) Else c.Dispose()
                Next
                shown.Clear()
                For Each eb In list
                    Dim b As New CaptionButton With {.Tag = eb, .TabStop = False, .Margin = Padding.Empty, .Padding = Padding.Empty, .Height = ButtonHeight()}
                    AddHandler b.Click, Sub(s, e) PerformClick(CType(CType(s, Control).Tag, EditorButton))
                    If eb.IsLeft Then _leftPanel.Controls.Add(b) Else _rightPanel.Controls.Add(b)
                    shown.Add(b)
                Next
            End If
            For Each b In shown
                Dim eb = CType(b.Tag, EditorButton)
                Dim img = eb.ImageOptions.Image
                b.Glyph = If(img IsNot Nothing AndAlso eb.HasVisibleImage() AndAlso (eb.Kind = ButtonPredefines.Glyph OrElse eb.Caption <> ""), img, Nothing)
                b.Caption = If(b.Glyph Is Nothing AndAlso eb.Caption = "" AndAlso IsDropDownButton(eb), "▾", eb.GetDisplayText())
                b.Width = If(eb.Width > 0, eb.Width, Math.Max(20, b.PreferredWidth()))
                b.Enabled = eb.Enabled
                b.Visible = eb.Visible
                b.Invalidate()
            Next
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            If _rightPanel Is Nothing Then Return
            For Each c As Control In _rightPanel.Controls.Cast(Of Control).Concat(_leftPanel.Controls.Cast(Of Control))
                c.Height = ButtonHeight()
            Next
        End Sub

        Private Function ButtonHeight() As Integer
            Return Math.Max(18, Height)
        End Function

        ''' <summary>Presses the button: raises ButtonPressed and ButtonClick (the editor's and its item's).</summary>
        Public Overridable Sub PerformClick(button As EditorButton)
            If button Is Nothing OrElse Not Enabled Then Return
            If TextBox.CanFocus AndAlso Not TextBox.Focused Then TextBox.Focus()
            Dim args As New ButtonPressedEventArgs(button)
            ' Only ButtonClick is raised here, once the button is clicked. DevExpress also raises
            ' ButtonPressed when the mouse presses the button, before ButtonClick.
            RaiseEvent ButtonClick(Me, args)
            Properties.RaiseButtonClick(Me, args)
        End Sub

        Protected Overrides Sub ProcessEditorKey(e As KeyEventArgs)
            For Each eb In Properties.Buttons
                If eb.Visible AndAlso eb.Enabled AndAlso eb.Shortcut IsNot Nothing AndAlso eb.Shortcut.IsExist AndAlso eb.Shortcut.Key = e.KeyData Then
                    e.Handled = True
                    e.SuppressKeyPress = True
                    PerformClick(eb)
                    Return
                End If
            Next
        End Sub
    End Class

    ''' <summary>A button editor with a drop-down, opened by its drop-down button, F4 or Alt+Down.</summary>
    Public Class PopupBaseEdit
        Inherits ButtonEdit

        Private _dropDown As ToolStripDropDown


        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemPopupBase
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupBase
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupBase)
            End Get
        End Property

        Protected Overrides Function DefaultButtons() As EditorButton()
            Return {New EditorButton(ButtonPredefines.Combo)}
        End Function

        ''' <summary>False for editors without a drop-down list (all their buttons raise ButtonClick).</summary>
        Protected Overridable Function CreatesPopup() As Boolean
            Return True
        End Function

        ''' <summary>The control the drop-down shows; Nothing for none.</summary>
        Protected Overridable Function CreatePopupControl() As Control
            Return Nothing
        End Function

        Friend ReadOnly Property IsPopupOpen As Boolean
            Get
                Return _dropDown IsNot Nothing AndAlso _dropDown.Visible
            End Get
        End Property

        Friend Sub ShowPopup()
            If Properties.ReadOnly OrElse Not Enabled OrElse IsPopupOpen Then Return
            Dim content = CreatePopupControl()
            If content Is Nothing Then Return
            ClosePopup()
            _dropDown = New ToolStripDropDown With {.Padding = Padding.Empty, .AutoSize = True}
            _dropDown.Font = Font
            Dim host As New ToolStripControlHost(content) With {.Margin = Padding.Empty, .Padding = Padding.Empty, .AutoSize = False, .Font = Font}
            host.Size = content.Size
            _dropDown.Items.Add(host)
            Dim dd = _dropDown
            AddHandler dd.Closed, Sub()
                                      If _dropDown IsNot dd Then Return
                                      _dropDown = Nothing
                                      If TextBox.CanFocus Then TextBox.Focus()
                                  End Sub
            _dropDown.Show(Me, New Point(0, Height))
            content.Focus()
        End Sub

        Friend Sub ClosePopup()
            If _dropDown Is Nothing Then Return
            Dim d = _dropDown
            _dropDown = Nothing
            d.Close()
            If TextBox.CanFocus Then TextBox.Focus()
        End Sub

        ''' <summary>A Combo or DropDown button; with none, a first Glyph button opens the drop-down.</summary>
        Protected Overrides Function IsDropDownButton(button As EditorButton) As Boolean
            If button.Kind = ButtonPredefines.Combo OrElse button.Kind = ButtonPredefines.DropDown Then Return True
            If button.Kind <> ButtonPredefines.Glyph OrElse Properties.Buttons.IndexOf(button) <> 0 Then Return False
            Return Not Properties.Buttons.Any(Function(b) b.Kind = ButtonPredefines.Combo OrElse b.Kind = ButtonPredefines.DropDown)
        End Function

        Public Overrides Sub PerformClick(button As EditorButton)
            If button IsNot Nothing AndAlso IsDropDownButton(button) AndAlso CreatesPopup() Then
                If IsPopupOpen Then ClosePopup() Else ShowPopup()
                Return
            End If
            MyBase.PerformClick(button)
        End Sub

        Protected Overrides Sub ProcessEditorKey(e As KeyEventArgs)
            If e.KeyData = Keys.F4 OrElse e.KeyData = (Keys.Alt Or Keys.Down) Then
                e.Handled = True
                ShowPopup()
                Return
            End If
            MyBase.ProcessEditorKey(e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If TextIsReadOnly() AndAlso Not IsPopupOpen Then ShowPopup()
        End Sub
    End Class

    ''' <summary>A drop-down list of the data source's rows; EditValue is the picked row's ValueMember, the text its DisplayMember.</summary>
    Public Class LookUpEdit
        Inherits PopupBaseEdit

        Private _list As ListView

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemLookUpEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemLookUpEdit)
            End Get
        End Property

        Protected Overrides Function TextIsReadOnly() As Boolean
            ' The text of a look-up can never be typed in this stub. In DevExpress, a LookUpEdit
            ' whose TextEditStyle is Standard lets the user type and completes the text from the
            ' list.
            Return True
        End Function

        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            If TextBox IsNot Nothing Then UpdateDisplay()
        End Sub

        Friend Overrides Function GetDisplayText(value As Object) As String
            Return Properties.GetDisplayText(value)
        End Function

        Private Function VisibleColumns() As List(Of LookUpColumnInfo)
            Dim cols = Properties.Columns.Where(Function(c) c.Visible).ToList
            If cols.Count > 0 Then Return cols
            Dim pds = Properties.GetItemProperties()
            Dim shown = If(Properties.DisplayMember <> "", Properties.DisplayMember, Properties.ValueMember)
            If shown <> "" Then Return New List(Of LookUpColumnInfo) From {New LookUpColumnInfo(shown, shown)}
            Return pds.Cast(Of PropertyDescriptor).Select(Function(p) New LookUpColumnInfo(p.Name, p.Name)).ToList
        End Function

        Protected Overrides Function CreatePopupControl() As Control
            Dim rows = Properties.GetRows()
            If rows Is Nothing Then Return Nothing
            Dim cols = VisibleColumns()
            Dim lv As New ListView With {.Font = Font, .View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False,
                .HeaderStyle = If(Properties.ShowHeader, ColumnHeaderStyle.Nonclickable, ColumnHeaderStyle.None), .GridLines = True}
            Dim totalWeight = Math.Max(1, cols.Sum(Function(c) Math.Max(c.Width, 1)))
            Dim listWidth = Math.Max(Width, 150)
            ' The list shows at most 12 rows at once whatever the item's settings. In DevExpress,
            ' the visible row count comes from the item's DropDownRows setting.
            Dim shownRows = Math.Min(Math.Max(rows.Count, 1), 12)
            Dim usable = listWidth - 6 - If(rows.Count > shownRows, SystemInformation.VerticalScrollBarWidth, 0)
            For Each c In cols
                lv.Columns.Add(If(c.Caption <> "", c.Caption, c.FieldName), CInt(usable * Math.Max(c.Width, 1) / totalWeight) - 1)
            Next
            Dim current = Properties.GetRowByKeyValue(EditValue)
            For Each r In rows
                Dim texts = cols.Select(Function(c) c.FormatInfo.GetDisplayText(Properties.GetRowField(r, c.FieldName))).ToArray
                Dim it As New ListViewItem(texts) With {.Tag = r}
                lv.Items.Add(it)
                If r Is current Then it.Selected = True : it.Focused = True
            Next
            lv.Size = New Size(listWidth, shownRows * (lv.Font.Height + 8) + If(Properties.ShowHeader, lv.Font.Height + 14, 6))
            _list = lv
            AddHandler lv.ItemActivate, Sub() PickRow(lv)
            AddHandler lv.MouseClick, Sub() PickRow(lv)
            AddHandler lv.KeyDown, Sub(s, e)
                                       If e.KeyCode = Keys.Enter Then PickRow(lv) : e.Handled = True
                                       If e.KeyCode = Keys.Escape Then ClosePopup() : e.Handled = True
                                   End Sub
            Return lv
        End Function

        Private Sub PickRow(lv As ListView)
            If lv.SelectedItems.Count = 0 Then Return
            Dim row = lv.SelectedItems(0).Tag
            ClosePopup()
            EditValue = Properties.GetKeyValue(row)
        End Sub

        ''' <summary>A typed character opens the list on the first row whose text starts with it.</summary>
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Char.IsControl(e.KeyChar) OrElse Properties.ReadOnly Then Return
            ShowPopup()
            If _list Is Nothing Then Return
            For Each it As ListViewItem In _list.Items
                If it.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(si) si.Text.StartsWith(e.KeyChar.ToString, StringComparison.CurrentCultureIgnoreCase)) Then
                    it.Selected = True
                    it.Focused = True
                    it.EnsureVisible()
                    Exit For
                End If
            Next
        End Sub

        Protected Overrides Sub ProcessEditorKey(e As KeyEventArgs)
            MyBase.ProcessEditorKey(e)
            If e.Handled OrElse Properties.ReadOnly Then Return
            If e.KeyCode = Keys.Delete AndAlso e.Modifiers = Keys.Control Then EditValue = Nothing : e.Handled = True
        End Sub
    End Class

    ''' <summary>A text editor whose drop-down lists Properties.Items.</summary>
    Public Class ComboBoxEdit
        Inherits PopupBaseEdit

        Public Event SelectedIndexChanged As EventHandler
        Private _lastIndex As Integer = -1

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemComboBox
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Dim items = Properties.Items
                Dim i = items.IndexOf(EditValue)
                If i >= 0 OrElse EditValue Is Nothing Then Return i
                For j = 0 To items.Count - 1
                    If items(j) IsNot Nothing AndAlso items(j).ToString = EditValue.ToString Then Return j
                Next
                Return -1
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Properties.Items.Count Then
                    EditValue = Nothing
                Else
                    EditValue = Properties.Items(value)
                End If
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Dim i = SelectedIndex
                Return If(i >= 0, Properties.Items(i), EditValue)
            End Get
            Set(value As Object)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub OnEditValueChanged()
            MyBase.OnEditValueChanged()
            Dim i = SelectedIndex
            If i <> _lastIndex Then
                _lastIndex = i
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Function CreatePopupControl() As Control
            If Properties.Items.Count = 0 Then Return Nothing
            Dim lb As New ListBox With {.IntegralHeight = False, .BorderStyle = BorderStyle.FixedSingle, .Font = Font}
            For Each it In Properties.Items
                lb.Items.Add(If(it, ""))
            Next
            lb.SelectedIndex = SelectedIndex
            ' The list is sized for at most 7 items whatever the item's settings. In DevExpress,
            ' the drop-down's row count comes from the item's DropDownRows setting.
            lb.Size = New Size(Math.Max(Width, 80), Math.Min(Properties.Items.Count, 7) * (lb.Font.Height + 6) + 6)
            AddHandler lb.MouseClick, Sub() PickItem(lb)
            AddHandler lb.KeyDown, Sub(s, e)
                                       If e.KeyCode = Keys.Enter Then PickItem(lb) : e.Handled = True
                                       If e.KeyCode = Keys.Escape Then ClosePopup() : e.Handled = True
                                   End Sub
            Return lb
        End Function

        Private Sub PickItem(lb As ListBox)
            Dim i = lb.SelectedIndex
            ClosePopup()
            If i >= 0 Then SelectedIndex = i
        End Sub
    End Class

    ''' <summary>A date editor: the date is typed or picked from a calendar; EditValue is a Date or Nothing.</summary>
    Public Class DateEdit
        Inherits PopupBaseEdit

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemDateEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Public Property DateTime As Date
            Get
                If TypeOf EditValue Is Date Then Return CDate(EditValue)
                Return Date.MinValue
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property

        Friend Overrides Function GetDisplayText(value As Object) As String
            If TypeOf value Is String Then
                Dim d As Date
                If Date.TryParse(CStr(value), d) Then Return d.ToString(Properties.GetDateFormat())
                Return CStr(value)
            End If
            Return Properties.GetDisplayText(value)
        End Function

        Protected Overrides Function ParseText(text As String) As Object
            If text.Trim = "" Then Return Nothing
            Dim d As Date
            If Date.TryParseExact(text.Trim, Properties.GetDateFormat(), Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, d) Then Return d
            If Date.TryParse(text.Trim, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, d) Then Return d
            Return EditValue
        End Function

        ''' <summary>The date's format as a date mask edits it: day, month, hour, minute and second at two digits, the year at four;
        ''' "" for a format with names or other parts, which is typed as free text.</summary>
        Private Function EditFormat() As String
            Dim f = Properties.GetDateFormat()
            If f.Length = 1 Then f = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetAllDateTimePatterns(f(0))(0)
            If System.Text.RegularExpressions.Regex.IsMatch(f, "ddd|MMM|[^dMyHhms.:/ -]") Then Return ""
            Return System.Text.RegularExpressions.Regex.Replace(f, "d+|M+|H+|h+|m+|s+|y+", Function(p) If(p.Value(0) = "y"c, "yyyy", New String(p.Value(0), 2)))
        End Function

        ''' <summary>A date mask types over the date's digits at the caret, each digit of the edit format a 0 of a simple mask.</summary>
        Protected Overrides Function SimpleMask() As String
            Return System.Text.RegularExpressions.Regex.Replace(EditFormat(), "[dMyHhms]", "0")
        End Function

        ''' <summary>The date is edited in its edit format, so each digit stands where the mask expects it.</summary>
        Protected Overrides Sub InnerEnter(sender As Object, e As EventArgs)
            If TypeOf EditValue Is Date AndAlso EditFormat() <> "" Then SetDisplayText(CDate(EditValue).ToString(EditFormat()))
            MyBase.InnerEnter(sender, e)
        End Sub

        Protected Overrides Sub InnerLeave(sender As Object, e As EventArgs)
            If TypeOf EditValue Is String Then
                EditValue = ParseText(CStr(EditValue))
            End If
            UpdateDisplay()
        End Sub

        Protected Overrides Function CreatePopupControl() As Control
            Dim cal As New DateCalendar(If(TypeOf EditValue Is Date, CDate(EditValue), Date.Today)) With {.Font = Font}
            AddHandler cal.DatePicked, Sub(d)
                                           ClosePopup()
                                           EditValue = d
                                       End Sub
            AddHandler cal.KeyDown, Sub(s, e)
                                        If e.KeyCode = Keys.Escape Then ClosePopup()
                                    End Sub
            Return cal
        End Function
    End Class

    ''' <summary>A month of days to pick from, with buttons for the previous and next month.</summary>
    Friend Class DateCalendar
        Inherits Control

        Private _month As Date
        Private ReadOnly _selected As Date
        Private Const CellW As Integer = 30
        Private Const CellH As Integer = 20

        Public Event DatePicked(d As Date)

        Public Sub New(selected As Date)
            _selected = selected.Date
            _month = New Date(selected.Year, selected.Month, 1)
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            Size = New Size(CellW * 7 + 4, CellH * 8 + 4)
        End Sub

        Private Function FirstShown() As Date
            Dim offset = (CInt(_month.DayOfWeek) - CInt(Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek) + 7) Mod 7
            Return _month.AddDays(-offset)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            g.Clear(BackColor)
            Dim dtf = Globalization.CultureInfo.CurrentCulture.DateTimeFormat
            Dim flags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPadding
            Using bold As New Font(Font, FontStyle.Bold)
                g.FillRectangle(SystemBrushes.ControlLight, 2, 2, Width - 4, CellH)
                TextRenderer.DrawText(g, "<", bold, New Rectangle(2, 2, CellW, CellH), SystemColors.ControlText, flags)
                TextRenderer.DrawText(g, ">", bold, New Rectangle(Width - CellW - 2, 2, CellW, CellH), SystemColors.ControlText, flags)
                TextRenderer.DrawText(g, _month.ToString("MMMM yyyy"), bold, New Rectangle(CellW, 2, Width - 2 * CellW, CellH), SystemColors.ControlText, flags)
                Dim first = FirstShown()
                For c = 0 To 6
                    TextRenderer.DrawText(g, dtf.GetShortestDayName(first.AddDays(c).DayOfWeek), Font, New Rectangle(2 + c * CellW, 2 + CellH, CellW, CellH), SystemColors.GrayText, flags)
                Next
                For i = 0 To 41
                    Dim d = first.AddDays(i)
                    Dim r As New Rectangle(2 + (i Mod 7) * CellW, 2 + (i \ 7 + 2) * CellH, CellW, CellH)
                    If d = _selected Then g.FillRectangle(SystemBrushes.Highlight, r)
                    If d = Date.Today Then g.DrawRectangle(Pens.Firebrick, r.X, r.Y, r.Width - 1, r.Height - 1)
                    Dim fore = If(d = _selected, SystemColors.HighlightText, If(d.Month = _month.Month, SystemColors.WindowText, SystemColors.GrayText))
                    TextRenderer.DrawText(g, d.Day.ToString, Font, r, fore, flags)
                Next
            End Using
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Y < 2 + CellH Then
                If e.X < CellW + 2 Then _month = _month.AddMonths(-1) : Invalidate()
                If e.X > Width - CellW - 2 Then _month = _month.AddMonths(1) : Invalidate()
                Return
            End If
            Dim row = (e.Y - 2) \ CellH - 2
            Dim col = (e.X - 2) \ CellW
            If row < 0 OrElse row > 5 OrElse col < 0 OrElse col > 6 Then Return
            RaiseEvent DatePicked(FirstShown().AddDays(row * 7 + col))
        End Sub
    End Class

    ''' <summary>A number editor.</summary>
    Public Class CalcEdit
        Inherits PopupBaseEdit

        ''' <summary>
        ''' CalcEdit overrides no CreatePopupControl, so ShowPopup finds no content and its
        ''' drop-down button opens nothing. DevExpress drops down a calculator there.
        ''' </summary>
        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemCalcEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemCalcEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemCalcEdit)
            End Get
        End Property

        Protected Overrides Function ParseText(text As String) As Object
            Dim d As Decimal
            If Decimal.TryParse(text, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, d) Then Return d
            If text.Trim = "" Then Return 0D
            Return EditValue
        End Function

    End Class

    ''' <summary>A check box editor; EditValue is Properties.ValueChecked / ValueUnchecked.</summary>
    Public Class CheckEdit
        Inherits BaseEdit

        Private ReadOnly _box As CheckBox
        Private _updating As Boolean

        Public Event CheckedChanged As EventHandler

        Public Sub New()
            _box = New CheckBox With {.Dock = DockStyle.Fill, .AutoSize = False}
            Controls.Add(_box)
            HookInner(_box)
            AddHandler _box.CheckedChanged, AddressOf BoxChanged
            ApplyProperties()
            SetEditValue(Properties.ValueUnchecked, True)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemCheckEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemCheckEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property InnerControl As Control
            Get
                Return _box
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            If _box Is Nothing Then Return
            _box.Text = Properties.Caption
            _box.AutoCheck = Not Properties.ReadOnly
            _box.CheckAlign = If(Properties.GlyphAlignment = HorzAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft)
            _box.TextAlign = If(Properties.GlyphAlignment = HorzAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft)
            Properties.Appearance.ApplyTo(_box)
        End Sub

        Public Property Checked As Boolean
            Get
                Return _box.Checked
            End Get
            Set(value As Boolean)
                EditValue = If(value, Properties.ValueChecked, Properties.ValueUnchecked)
            End Set
        End Property

        Public Property CheckState As CheckState
            Get
                Return _box.CheckState
            End Get
            Set(value As CheckState)
                ' Indeterminate is set as unchecked in this stub, since only ValueChecked and
                ' ValueUnchecked are ever stored. A DevExpress CheckEdit with AllowGrayed keeps
                ' the third state and its ValueGrayed.
                Checked = value = CheckState.Checked
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return Properties.Caption
            End Get
            Set(value As String)
                If _box IsNot Nothing Then Properties.Caption = value
            End Set
        End Property

        Protected Overrides Sub UpdateDisplay()
            Dim c = Properties.IsChecked(EditValue)
            If _box.Checked = c Then Return
            _updating = True
            _box.Checked = c
            _updating = False
            RaiseEvent CheckedChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub BoxChanged(sender As Object, e As EventArgs)
            If _updating Then Return
            SetEditValue(If(_box.Checked, Properties.ValueChecked, Properties.ValueUnchecked), False)
            RaiseEvent CheckedChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(75, 19)
            End Get
        End Property
    End Class

    ''' <summary>Shows an image; EditValue is the image (or its bytes).</summary>
    Public Class PictureEdit
        Inherits BaseEdit

        Private ReadOnly _picture As PictureBox

        Public Event ImageChanged As EventHandler

        Public Sub New()
            _picture = New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
            Controls.Add(_picture)
            HookInner(_picture)
            ApplyProperties()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemPictureEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPictureEdit)
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            If _picture Is Nothing Then Return
            Select Case Properties.SizeMode
                Case PictureSizeMode.Clip : _picture.SizeMode = PictureBoxSizeMode.Normal
                ' StretchHorizontal and StretchVertical both stretch the image both ways here. In
                ' DevExpress, they stretch it only in the named direction.
                Case PictureSizeMode.Stretch, PictureSizeMode.StretchHorizontal, PictureSizeMode.StretchVertical : _picture.SizeMode = PictureBoxSizeMode.StretchImage
                ' Squeeze and the other remaining modes zoom here, which also enlarges an image
                ' smaller than the box. DevExpress's Squeeze shows such an image at its own size
                ' and shrinks only one that does not fit.
                Case Else : _picture.SizeMode = PictureBoxSizeMode.Zoom
            End Select
        End Sub

        Public Property Image As Image
            Get
                Return _picture.Image
            End Get
            Set(value As Image)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub UpdateDisplay()
            Dim v = EditValue
            Dim img As Image = TryCast(v, Image)
            If img Is Nothing AndAlso TypeOf v Is Byte() Then
                Try
                    img = Image.FromStream(New IO.MemoryStream(CType(v, Byte())))
                Catch ex As ArgumentException
                End Try
            End If
            _picture.Image = img
            RaiseEvent ImageChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A row of radio buttons from Properties.Items; EditValue is the chosen item's Value.</summary>
    Public Class RadioGroup
        Inherits BaseEdit

        Private ReadOnly _panel As FlowLayoutPanel
        Private _updating As Boolean
        Private _selectedIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            _panel = New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = True}
            Controls.Add(_panel)
            ApplyProperties()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemRadioGroup
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return CType(MyBase.Properties, RepositoryItemRadioGroup)
            End Get
        End Property

        Protected Overrides ReadOnly Property InnerControl As Control
            Get
                If _panel Is Nothing OrElse _panel.Controls.Count = 0 Then Return Nothing
                Return _panel.Controls(Math.Max(0, _selectedIndex))
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            If _panel Is Nothing Then Return
            _panel.SuspendLayout()
            For Each c As Control In _panel.Controls.Cast(Of Control).ToList
                c.Dispose()
            Next
            _panel.Controls.Clear()
            For i = 0 To Properties.Items.Count - 1
                Dim it = Properties.Items(i)
                Dim rb As New RadioButton With {.Text = it.Description, .AutoSize = True, .Tag = i, .Enabled = Not Properties.ReadOnly, .Checked = i = _selectedIndex}
                HookInner(rb)
                AddHandler rb.CheckedChanged, Sub(s, e)
                                                  Dim r = CType(s, RadioButton)
                                                  If r.Checked AndAlso Not _updating Then SelectedIndex = CInt(r.Tag)
                                              End Sub
                _panel.Controls.Add(rb)
            Next
            _panel.ResumeLayout()
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return _selectedIndex
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Properties.Items.Count Then
                    EditValue = Nothing
                Else
                    EditValue = Properties.Items(value).Value
                End If
            End Set
        End Property

        Protected Overrides Sub UpdateDisplay()
            Dim idx = -1
            For i = 0 To Properties.Items.Count - 1
                If Object.Equals(Properties.Items(i).Value, EditValue) Then idx = i : Exit For
            Next
            _updating = True
            For Each rb As RadioButton In _panel.Controls
                rb.Checked = CInt(rb.Tag) = idx
            Next
            _updating = False
            If idx <> _selectedIndex Then
                _selectedIndex = idx
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End If
        End Sub
    End Class

End Namespace
