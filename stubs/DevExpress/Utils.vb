' Stand-in for the DevExpress WinForms controls: the DevExpress.Utils, LookAndFeel and MVVM types the files use.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum HorzAlignment
        [Default] = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    Public Enum VertAlignment
        [Default] = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum

    Public Enum FormatType
        None = 0
        Numeric = 1
        DateTime = 2
        Custom = 3
    End Enum

    Public Enum ToolTipAnchor
        [Default] = 0
        Cursor = 1
        [Object] = 2
    End Enum

    Public Enum GroupStyle
        [Default] = 0
        Light = 1
        Title = 2
        Card = 4
    End Enum

    Public Enum GroupElementLocation
        [Default] = 0
        BeforeText = 1
        AfterText = 2
    End Enum

    ''' <summary>Which of an appearance's values are set.</summary>
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
        Public Property UseImage As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
    End Class

    ''' <summary>Colours and font of a control part; a control reads the values whose Use flag is set.</summary>
    Public Class AppearanceObject
        Private _font As Font
        Private _foreColor As Color = Color.Empty
        Private _backColor As Color = Color.Empty

        Public Event Changed As EventHandler

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                Options.UseFont = value IsNot Nothing
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                Options.UseForeColor = Not value.IsEmpty
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                Options.UseBackColor = Not value.IsEmpty
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' BackColor2 is only stored, and ApplyTo ignores it. DevExpress paints a gradient from
        ''' BackColor to BackColor2.
        ''' </summary>
        Public Property BackColor2 As Color


        ''' <summary>Puts the set values on a WinForms control.</summary>
        Friend Sub ApplyTo(c As Control)
            If c Is Nothing Then Return
            If Options.UseFont AndAlso _font IsNot Nothing Then c.Font = _font
            If Options.UseForeColor AndAlso Not _foreColor.IsEmpty Then c.ForeColor = _foreColor
            If Options.UseBackColor AndAlso Not _backColor.IsEmpty Then c.BackColor = _backColor
        End Sub

        Friend Function GetTextAlignment() As HorizontalAlignment
            Select Case TextOptions.HAlignment
                Case HorzAlignment.Center : Return HorizontalAlignment.Center
                Case HorzAlignment.Far : Return HorizontalAlignment.Right
                Case Else : Return HorizontalAlignment.Left
            End Select
        End Function
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>How a value is turned into text: FormatType with a .NET format string.</summary>
    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""

        Friend Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            ' FormatType is never read here, so FormatString applies to any IFormattable value. In
            ' DevExpress the format string has no effect while FormatType is None.
            If FormatString <> "" AndAlso TypeOf value Is IFormattable Then
                Try
                    If FormatString.Contains("{") Then Return String.Format(FormatString, value)
                    Return CType(value, IFormattable).ToString(FormatString, Globalization.CultureInfo.CurrentCulture)
                Catch ex As FormatException
                End Try
            End If
            Return value.ToString
        End Function
    End Class

    Public Class KeyShortcut
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub

        Public Sub New()
            Me.New(Keys.None)
        End Sub

        Public ReadOnly Property Key As Keys

        Friend ReadOnly Property IsExist As Boolean
            Get
                Return Key <> Keys.None
            End Get
        End Property

        Public Shared ReadOnly Empty As New KeyShortcut(Keys.None)
    End Class

    Public Class ImageOptions
        Private _image As Image
        Private _largeImage As Image

        Public Event Changed As EventHandler

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property LargeImage As Image
            Get
                Return _largeImage
            End Get
            Set(value As Image)
                _largeImage = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ImageIndex As Integer = -1
        Public Property AllowGlyphSkinning As DefaultBoolean
        Public Property AllowChangeAnimation As DefaultBoolean
        Public Property ImageToTextAlignment As XtraEditors.ImageAlignToText
    End Class

    Public MustInherit Class BaseToolTipItem
        Public Property Text As String = ""
        Public Property AllowHtmlText As DefaultBoolean
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property ImageOptions As New ImageOptions
    End Class

    Public Class ToolTipTitleItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipSeparatorItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipItemCollection
        Inherits Collection(Of BaseToolTipItem)

        Public Overloads Function Add(text As String) As ToolTipItem
            Dim t As New ToolTipItem With {.Text = text}
            Add(t)
            Return t
        End Function
    End Class

    ''' <summary>A list the designer fills with AddRange.</summary>
    Public Class ItemCollection(Of T)
        Inherits Collection(Of T)

        Public Sub AddRange(items As T())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    ''' <summary>A list that raises CollectionChanged when items are added, removed or replaced, so its owner shows them again.</summary>
    Public Class NotifyingCollection(Of T)
        Inherits ItemCollection(Of T)

        Friend Event CollectionChanged As EventHandler

        Protected Overrides Sub InsertItem(index As Integer, item As T)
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

        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A tool tip made of items; shown as the items' text joined by lines.</summary>
    Public Class SuperToolTip
        Public ReadOnly Property Items As New ToolTipItemCollection
        Public Property AllowHtmlText As DefaultBoolean

        Public Overrides Function ToString() As String
            Return String.Join(Environment.NewLine, Items.Where(Function(i) Not TypeOf i Is ToolTipSeparatorItem).Select(Function(i) i.Text))
        End Function
    End Class

End Namespace

Namespace DevExpress.Utils.MVVM

    ''' <summary>View-model holder placed on a form by the designer.</summary>
    Public Class MVVMContext
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat = 0
        Office2003 = 3
        Skin = 4
    End Enum

    Public Class UserLookAndFeel
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property SkinName As String = ""
    End Class

    ''' <summary>The skin's named colours, as plain system colours.</summary>
    Public NotInheritable Class DXSkinColors
        ''' <summary>
        ''' These colours stay the same whatever skin UserLookAndFeel names. DevExpress takes them
        ''' from the active skin.
        ''' </summary>
        Public NotInheritable Class ForeColors
            Public Shared ReadOnly Property Critical As Color = Color.Firebrick
            Public Shared ReadOnly Property Warning As Color = Color.DarkOrange
            Public Shared ReadOnly Property Question As Color = Color.RoyalBlue
        End Class

        Public NotInheritable Class FillColors
            Public Shared ReadOnly Property Question As Color = Color.LightSteelBlue
        End Class
    End Class

End Namespace
