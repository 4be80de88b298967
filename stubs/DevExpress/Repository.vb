' Stand-in for the DevExpress WinForms controls: the repository items (editor settings, the .Properties of each editor and the grid's in-cell editors).
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    Public Enum CalendarView
        [Default] = 0
        Vista = 2
    End Enum

    ''' <summary>An editor's settings. CreateEditor makes an editor control that uses this item.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private _readOnly As Boolean

        ''' <summary>Raised when a setting that the editor shows changes.</summary>
        Friend Event PropertiesChanged As EventHandler
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            AddHandler Appearance.Changed, Sub() OnPropertiesChanged()
        End Sub

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property AllowFocused As Boolean = True
        Public Property BorderStyle As BorderStyles
        Public Property NullText As String = ""
        Public Property AllowGlyphSkinning As DefaultBoolean
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property ContextImageOptions As New ImageOptions

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                OnPropertiesChanged()
            End Set
        End Property

        ''' <summary>A new editor control bound to this item (its buttons, items, data source and events are this item's).</summary>
        Public Overridable Function CreateEditor() As BaseEdit
            Return Bound(New TextEdit)
        End Function

        ''' <summary>Makes this item the settings of a new editor.</summary>
        Protected Function Bound(editor As BaseEdit) As BaseEdit
            editor.AssignProperties(Me)
            Return editor
        End Function

        ''' <summary>The text a cell shows for a value.</summary>
        Friend Overridable Function GetDisplayText(editValue As Object) As String
            If editValue Is Nothing OrElse IsDBNull(editValue) Then Return NullText
            Return DisplayFormat.GetDisplayText(editValue)
        End Function

        Protected Sub OnPropertiesChanged()
            RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseEditValueChanged(sender As Object, e As EventArgs)
            RaiseEvent EditValueChanged(sender, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            OnPropertiesChanged()
        End Sub

    End Class

    Public Class MaskProperties
        Public Property MaskType As Mask.MaskType
        Public Property EditMask As String = ""
        Public Property UseMaskAsDisplayFormat As Boolean
        Public Property BeepOnError As Boolean
    End Class

    ''' <summary>Mask settings by name ("mask", "MaskManagerType", ...).</summary>
    Public Class MaskSettings
        Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Sub [Set](name As String, value As Object)
            _values(name) = value
        End Sub

        Friend Function [Get](name As String) As Object
            Dim v As Object = Nothing
            _values.TryGetValue(name, v)
            Return v
        End Function

        Friend ReadOnly Property MaskExpression As String
            Get
                Return If(TryCast([Get]("mask"), String), "")
            End Get
        End Property

        ''' <summary>True when the mask is a numeric one ("n2", "n5", a NumericMaskManager).</summary>
        Friend ReadOnly Property IsNumeric As Boolean
            Get
                Dim t = TryCast([Get]("MaskManagerType"), Type)
                If t IsNot Nothing AndAlso t.Name.StartsWith("Numeric") Then Return True
                Dim m = MaskExpression
                Return m.Length > 0 AndAlso "nNcCfF".Contains(m(0)) AndAlso m.Skip(1).All(AddressOf Char.IsDigit)
            End Get
        End Property
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private _maxLength As Integer
        Private _charCasing As CharacterCasing
        Private _nullValuePrompt As String = ""

        Public ReadOnly Property Mask As New MaskProperties
        Public ReadOnly Property MaskSettings As New MaskSettings
        Public Property UseMaskAsDisplayFormat As Boolean
        Public Property BeepOnError As Boolean
        Public Property NullValuePromptShowForEmptyValue As Boolean
        Public Property ShowNullValuePromptWhenFocused As Boolean
        Public Property NullValuePromptForeColor As Color = SystemColors.GrayText

        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(value As Integer)
                _maxLength = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property CharacterCasing As CharacterCasing
            Get
                Return _charCasing
            End Get
            Set(value As CharacterCasing)
                _charCasing = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property NullValuePrompt As String
            Get
                Return _nullValuePrompt
            End Get
            Set(value As String)
                _nullValuePrompt = If(value, "")
                OnPropertiesChanged()
            End Set
        End Property

        Friend Overrides Function GetDisplayText(editValue As Object) As String
            If editValue Is Nothing OrElse IsDBNull(editValue) Then Return NullText
            ' Only a numeric mask serves as the display format here. DevExpress also uses
            ' date-time masks when UseMaskAsDisplayFormat is set.
            If DisplayFormat.FormatString = "" AndAlso (UseMaskAsDisplayFormat OrElse Mask.UseMaskAsDisplayFormat) AndAlso MaskSettings.IsNumeric AndAlso TypeOf editValue Is IFormattable Then
                Return CType(editValue, IFormattable).ToString(MaskSettings.MaskExpression, Globalization.CultureInfo.CurrentCulture)
            End If
            Return MyBase.GetDisplayText(editValue)
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit


        Public Overrides Function CreateEditor() As BaseEdit
            Return Bound(New MemoEdit)
        End Function
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private _textEditStyle As TextEditStyles

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            AddHandler Buttons.CollectionChanged, Sub() OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Buttons As New EditorButtonCollection

        Public Property TextEditStyle As TextEditStyles
            Get
                Return _textEditStyle
            End Get
            Set(value As TextEditStyles)
                _textEditStyle = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As BaseEdit
            Return Bound(New ButtonEdit)
        End Function

        Friend Sub RaiseButtonClick(sender As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit

    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase

        Public Sub New()
            AddHandler Items.CollectionChanged, Sub() OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Items As New ComboBoxItemCollection

        Public Overrides Function CreateEditor() As BaseEdit
            Return Bound(New ComboBoxEdit)
        End Function
    End Class

    ''' <summary>A look-up: EditValue is the ValueMember of a DataSource row, the text its DisplayMember.</summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemPopupBase

        Private _dataSource As Object
        Private _valueMember As String = ""
        Private _displayMember As String = ""

        Public ReadOnly Property Columns As New LookUpColumnInfoCollection
        Public Property ShowHeader As Boolean = True

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(value As String)
                _valueMember = If(value, "")
                OnPropertiesChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _displayMember
            End Get
            Set(value As String)
                _displayMember = If(value, "")
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As BaseEdit
            Return Bound(New LookUpEdit)
        End Function

        ''' <summary>The rows of the data source.</summary>
        Friend Function GetRows() As IList
            If _dataSource Is Nothing Then Return New ArrayList
            Return TryCast(ListBindingHelper.GetList(_dataSource), IList)
        End Function

        Friend Function GetItemProperties() As PropertyDescriptorCollection
            If _dataSource Is Nothing Then Return New PropertyDescriptorCollection(Nothing)
            Return ListBindingHelper.GetListItemProperties(_dataSource)
        End Function

        ''' <summary>A field of a row, by name.</summary>
        Friend Function GetRowField(row As Object, field As String) As Object
            If row Is Nothing OrElse String.IsNullOrEmpty(field) Then Return row
            Dim pd = GetItemProperties().Find(field, True)
            If pd Is Nothing Then Return Nothing
            Return pd.GetValue(row)
        End Function

        ''' <summary>The row whose ValueMember equals the value, or Nothing.</summary>
        Friend Function GetRowByKeyValue(value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            Dim rows = GetRows()
            If rows Is Nothing Then Return Nothing
            For Each r In rows
                If ValuesEqual(GetRowField(r, _valueMember), value) Then Return r
            Next
            Return Nothing
        End Function

        Friend Function GetKeyValue(row As Object) As Object
            Return GetRowField(row, _valueMember)
        End Function

        Friend Overrides Function GetDisplayText(editValue As Object) As String
            ' A null value shows as an empty string here and NullText is not read. DevExpress
            ' shows the look-up's NullText for a null EditValue.
            If editValue Is Nothing OrElse IsDBNull(editValue) Then Return ""
            Dim r = GetRowByKeyValue(editValue)
            Dim d = If(r Is Nothing, Nothing, GetRowField(r, If(_displayMember <> "", _displayMember, _valueMember)))
            If d Is Nothing Then Return If(GetRows() Is Nothing OrElse GetRows().Count = 0 OrElse _valueMember = "", editValue.ToString, "")
            Return d.ToString
        End Function

        Friend Shared Function ValuesEqual(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse IsDBNull(a) Then Return b Is Nothing OrElse IsDBNull(b)
            If b Is Nothing OrElse IsDBNull(b) Then Return False
            If a.Equals(b) Then Return True
            Return String.Equals(a.ToString.Trim, b.ToString.Trim, StringComparison.Ordinal)
        End Function
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemPopupBase

        Public Overrides Function CreateEditor() As BaseEdit
            Return Bound(New CalcEdit)
        End Function
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit
        Public Property CalendarTimeEditing As DefaultBoolean
        Public Property VistaDisplayMode As DefaultBoolean
        Public Property CalendarView As CalendarView

        ''' <summary>The .NET format the date shows with.</summary>
        Friend Function GetDateFormat() As String
            If DisplayFormat.FormatString <> "" Then Return DisplayFormat.FormatString
            Dim m = MaskSettings.MaskExpression
            If m <> "" Then Return m
            If Mask.EditMask <> "" AndAlso Mask.MaskType <> XtraEditors.Mask.MaskType.Simple Then Return Mask.EditMask
            Return "d"
        End Function

        Friend Overrides Function GetDisplayText(editValue As Object) As String
            If editValue Is Nothing OrElse IsDBNull(editValue) Then Return NullText
            If TypeOf editValue Is Date Then Return CDate(editValue).ToString(GetDateFormat())
            Return editValue.ToString
        End Function

        Public Overrides Function CreateEditor() As BaseEdit
            Return Bound(New DateEdit)
        End Function
    End Class

    Public Class CheckBoxOptions
        Public Property Style As CheckBoxStyle
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private _caption As String = ""

        Public Property GlyphAlignment As HorzAlignment
        Public Property NullStyle As StyleIndeterminate
        ''' <summary>
        ''' These two are Friend here, while DevExpress exposes ValueChecked and ValueUnchecked as
        ''' public settings.
        ''' </summary>
        Friend Property ValueChecked As Object = True
        Friend Property ValueUnchecked As Object = False
        Public ReadOnly Property CheckBoxOptions As New CheckBoxOptions

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As BaseEdit
            Return Bound(New CheckEdit)
        End Function

        Friend Overrides Function GetDisplayText(editValue As Object) As String
            Return If(IsChecked(editValue), "☑", "☐")
        End Function

        ''' <summary>
        ''' Besides ValueChecked, any True Boolean, a "True" or "1" string or a nonzero number
        ''' counts as checked, and ValueUnchecked is never read. DevExpress instead compares the
        ''' value with its ValueChecked, ValueUnchecked and ValueGrayed settings.
        ''' </summary>
        Friend Function IsChecked(value As Object) As Boolean
            If value Is Nothing OrElse IsDBNull(value) Then Return False
            If RepositoryItemLookUpEdit.ValuesEqual(value, ValueChecked) Then Return True
            If TypeOf value Is Boolean Then Return CBool(value)
            If TypeOf value Is String Then
                Dim b As Boolean
                If Boolean.TryParse(CStr(value), b) Then Return b
                Return CStr(value).Trim = "1"
            End If
            If IsNumeric(value) Then Return CDec(value) <> 0
            Return False
        End Function
    End Class

    ''' <summary>
    ''' Without its own CreateEditor, this item gives the CheckEdit of RepositoryItemCheckEdit. In
    ''' DevExpress it creates a ToggleSwitch.
    ''' </summary>
    Public Class RepositoryItemToggleSwitch
        Inherits RepositoryItemCheckEdit

    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem

        Public Property SizeMode As PictureSizeMode

        Public Overrides Function CreateEditor() As BaseEdit
            Return Bound(New PictureEdit)
        End Function

        Friend Overrides Function GetDisplayText(editValue As Object) As String
            Return ""
        End Function
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Public Sub New()
            AddHandler Items.CollectionChanged, Sub() OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Items As New RadioGroupItemCollection

        Public Overrides Function CreateEditor() As BaseEdit
            Return Bound(New RadioGroup)
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None = 0
        DateTime = 1
        Numeric = 3
        RegEx = 4
        Regular = 5
        Simple = 6
        Custom = 7
    End Enum

End Namespace
