' Stand-in for the DevExpress WinForms controls: the DevExpress.XtraEditors.Controls types (editor buttons, items, columns, event args).
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph = 0
        Close = 1
        Right = 2
        Left = 3
        Up = 4
        Down = 5
        Ellipsis = 6
        Combo = 7
        SpinUp = 8
        SpinDown = 9
        OK = 10
        Plus = 11
        Minus = 12
        Delete = 15
        Search = 16
        Clear = 17
        DropDown = 19
    End Enum

    Public Enum BorderStyles
        [Default] = 0
        NoBorder = 1
        Simple = 2
        Flat = 3
        HotFlat = 4
        Office2003 = 7
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        HideTextEditor = 1
        DisableTextEditor = 2
    End Enum

    Public Enum StyleIndeterminate
        Unchecked = 0
        Inactive = 2
    End Enum

    Public Enum CheckBoxStyle
        [Default] = 0
        SvgCheckBox2 = 4
        SvgToggle1 = 5
        Custom = 8
    End Enum

    Public Enum PictureSizeMode
        Clip = 0
        Stretch = 1
        Zoom = 2
        StretchHorizontal = 3
        StretchVertical = 4
        Squeeze = 5
    End Enum

    Public Class EditorButtonImageOptions
        Inherits ImageOptions
    End Class

    ''' <summary>A button shown beside an editor's text; pressing it raises the editor's ButtonClick.</summary>
    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageOptions As EditorButtonImageOptions, shortcut As KeyShortcut,
                       appearance As AppearanceObject, appearanceHovered As AppearanceObject, appearancePressed As AppearanceObject, appearanceDisabled As AppearanceObject,
                       toolTip As String, tag As Object, superTip As SuperToolTip, toolTipAnchor As ToolTipAnchor)
            ' The four appearance arguments and toolTipAnchor are dropped, so per-state
            ' appearances have no effect here. In DevExpress, the button is painted with them.
            Me.Kind = kind
            Me.Caption = caption
            Me.Width = width
            Me.Enabled = enabled
            Me.Visible = visible
            Me.IsLeft = isLeft
            If imageOptions IsNot Nothing Then Me.ImageOptions = imageOptions
            If shortcut IsNot Nothing Then Me.Shortcut = shortcut
            Me.ToolTip = toolTip
            Me.Tag = tag
            Me.SuperTip = superTip
        End Sub

        Private _kind As ButtonPredefines
        Private _enabled As Boolean = True
        Private _visible As Boolean = True

        ''' <summary>Raised when Kind, Enabled or Visible change, so the editor redraws its buttons.</summary>
        Friend Event Changed As EventHandler

        Public Property Kind As ButtonPredefines
            Get
                Return _kind
            End Get
            Set(value As ButtonPredefines)
                _kind = value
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

        Public Property Caption As String = ""
        Public Property Width As Integer = -1
        Friend Property IsLeft As Boolean
        Public Property ImageOptions As New EditorButtonImageOptions
        Friend Property Shortcut As KeyShortcut = KeyShortcut.Empty
        Public Property ToolTip As String = ""
        Public Property Tag As Object
        Public Property SuperTip As SuperToolTip

        ''' <summary>Position in the editor's Buttons collection.</summary>
        Public Property Index As Integer = -1

        ''' <summary>The text the button shows for its kind.</summary>
        Friend Function GetDisplayText() As String
            If Not String.IsNullOrEmpty(Caption) Then Return Caption
            ' Predefined kinds show a text character here, where DevExpress draws a skin glyph for
            ' each kind. Any other kind whose bitmap is missing or one flat colour shows "...".
            Select Case Kind
                Case ButtonPredefines.Combo, ButtonPredefines.Down, ButtonPredefines.DropDown : Return "▾"
                Case ButtonPredefines.Ellipsis : Return "..."
                Case ButtonPredefines.OK : Return "OK"
                Case ButtonPredefines.Clear, ButtonPredefines.Delete, ButtonPredefines.Close : Return "×"
                Case ButtonPredefines.Search : Return "?"
                Case ButtonPredefines.Left : Return "<"
                Case ButtonPredefines.Right : Return ">"
                Case ButtonPredefines.Up, ButtonPredefines.SpinUp : Return "▴"
                Case ButtonPredefines.SpinDown : Return "▾"
                Case ButtonPredefines.Plus : Return "+"
                Case ButtonPredefines.Minus : Return "-"
                Case Else : Return If(HasVisibleImage(), "", "...")
            End Select
        End Function

        ''' <summary>True when the button's image shows something (not missing, not one flat colour).</summary>
        Friend Function HasVisibleImage() As Boolean
            Dim bmp = TryCast(ImageOptions.Image, Bitmap)
            If bmp Is Nothing Then Return ImageOptions.Image IsNot Nothing
            Try
                Dim first = bmp.GetPixel(0, 0)
                For y = 0 To Math.Min(bmp.Height, 64) - 1
                    For x = 0 To Math.Min(bmp.Width, 64) - 1
                        Dim c = bmp.GetPixel(x, y)
                        If c.A > 0 AndAlso c <> first Then Return True
                    Next
                Next
            Catch ex As Exception
                Return True
            End Try
            Return False
        End Function
    End Class

    Public Class EditorButtonCollection
        Inherits ItemCollection(Of EditorButton)

        Friend Event CollectionChanged As EventHandler

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            MyBase.InsertItem(index, item)
            AddHandler item.Changed, AddressOf ButtonChanged
            Renumber()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            RemoveHandler Items(index).Changed, AddressOf ButtonChanged
            MyBase.RemoveItem(index)
            Renumber()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each b In Items
                RemoveHandler b.Changed, AddressOf ButtonChanged
            Next
            MyBase.ClearItems()
            Renumber()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As EditorButton)
            RemoveHandler Items(index).Changed, AddressOf ButtonChanged
            MyBase.SetItem(index, item)
            AddHandler item.Changed, AddressOf ButtonChanged
            Renumber()
        End Sub

        Private Sub ButtonChanged(sender As Object, e As EventArgs)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub Renumber()
            For i = 0 To Count - 1
                Items(i).Index = i
            Next
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    ''' <summary>A column of a look-up editor's drop-down list.</summary>
    Public Class LookUpColumnInfo
        Public Sub New()
        End Sub

        Public Sub New(fieldName As String)
            Me.FieldName = fieldName
        End Sub

        Public Sub New(fieldName As String, caption As String)
            Me.FieldName = fieldName
            Me.Caption = caption
        End Sub

        Public Sub New(fieldName As String, caption As String, width As Integer)
            Me.New(fieldName, caption)
            Me.Width = width
        End Sub

        Public Sub New(fieldName As String, caption As String, width As Integer, formatType As FormatType, formatString As String, visible As Boolean, alignment As HorzAlignment)
            Me.New(fieldName, caption, width)
            FormatInfo.FormatType = formatType
            FormatInfo.FormatString = formatString
            Me.Visible = visible
            Me.Alignment = alignment
        End Sub

        Public Sub New(fieldName As String, caption As String, width As Integer, formatType As FormatType, formatString As String, visible As Boolean, alignment As HorzAlignment, sortOrder As Object)
            ' sortOrder is ignored here, and so is allowSort in the next overload. In DevExpress,
            ' the drop-down list is sorted by a column's SortOrder.
            Me.New(fieldName, caption, width, formatType, formatString, visible, alignment)
        End Sub

        Public Sub New(fieldName As String, caption As String, width As Integer, formatType As FormatType, formatString As String, visible As Boolean, alignment As HorzAlignment, sortOrder As Object, allowSort As DefaultBoolean)
            Me.New(fieldName, caption, width, formatType, formatString, visible, alignment)
        End Sub

        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Width As Integer = 20
        Public Property Visible As Boolean = True
        Public Property Alignment As HorzAlignment
        Public ReadOnly Property FormatInfo As New FormatInfo
        Public Property FormatType As FormatType
            Get
                Return FormatInfo.FormatType
            End Get
            Set(value As FormatType)
                FormatInfo.FormatType = value
            End Set
        End Property
        Public Property FormatString As String
            Get
                Return FormatInfo.FormatString
            End Get
            Set(value As String)
                FormatInfo.FormatString = value
            End Set
        End Property
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits ItemCollection(Of LookUpColumnInfo)
    End Class

    ''' <summary>An item with a value and the text shown for it.</summary>
    Public Class ListBoxItem
        Public Sub New()
        End Sub

        Public Sub New(value As Object)
            Me.Value = value
        End Sub

        Public Sub New(value As Object, description As String)
            Me.Value = value
            Me.Description = description
        End Sub

        Public Property Value As Object
        Public Property Description As String

        Public Overrides Function ToString() As String
            If Not String.IsNullOrEmpty(Description) Then Return Description
            Return If(Value Is Nothing, "", Value.ToString)
        End Function
    End Class

    Public Class CheckedListBoxItem
        Inherits ListBoxItem

        Public Sub New()
        End Sub

        Public Sub New(value As Object)
            MyBase.New(value)
        End Sub

        Public Sub New(value As Object, description As String)
            MyBase.New(value, description)
        End Sub

        Public Sub New(value As Object, description As String, checkState As CheckState)
            MyBase.New(value, description)
            Me.CheckState = checkState
        End Sub

        Public Sub New(value As Object, description As String, checkState As CheckState, enabled As Boolean)
            Me.New(value, description, checkState)
            Me.Enabled = enabled
        End Sub

        Public Property CheckState As CheckState
        Public Property Enabled As Boolean = True
    End Class

    Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String = ""
    End Class

    Public Class RadioGroupItemCollection
        Inherits NotifyingCollection(Of RadioGroupItem)
    End Class

    ''' <summary>The items of a combo box editor.</summary>
    Public Class ComboBoxItemCollection
        Inherits NotifyingCollection(Of Object)
    End Class

End Namespace
