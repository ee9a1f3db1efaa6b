' Stand-in for DevExpress WinForms controls: editor settings (repository items), editor buttons and their helper types.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Glyph
        Ellipsis
        Combo
        DropDown
        Delete
    End Enum

    Public Enum BorderStyles
        NoBorder
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum StyleIndeterminate
        Unchecked
    End Enum

    Public Enum PictureSizeMode
        Clip
        Stretch
        Squeeze
    End Enum

    Public Enum CameraMenuItemVisibility
        Auto
    End Enum

    Public Class EditorButtonImageOptions
        Public Property Image As Image
    End Class

    ''' <summary>A button of a button editor; Index is its place among the editor's buttons.</summary>
    Public Class EditorButton
        Public Property Kind As ButtonPredefines = ButtonPredefines.Ellipsis
        Public Property Caption As String = ""
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property ImageOptions As New EditorButtonImageOptions
        Public Property Index As Integer = -1

        Public Sub New()
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        ''' <summary>
        ''' This constructor keeps only kind, caption, enabled, visible and a non-null imageOptions.
        ''' It ignores width, isLeft, shortcut, the four appearances, toolTip, tag, superTip and
        ''' toolTipAnchor, whereas the DevExpress EditorButton constructor stores them in the
        ''' button's Width, IsLeft, Shortcut, appearance, ToolTip, Tag and SuperTip settings.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageOptions As EditorButtonImageOptions, shortcut As KeyShortcut, appearance As AppearanceObject, appearanceHovered As AppearanceObject,
                       appearancePressed As AppearanceObject, appearanceDisabled As AppearanceObject, toolTip As String, tag As Object, superTip As Object, toolTipAnchor As ToolTipAnchor)
            Me.Kind = kind
            Me.Caption = caption
            Me.Enabled = enabled
            Me.Visible = visible
            If imageOptions IsNot Nothing Then Me.ImageOptions = imageOptions
        End Sub

        ''' <summary>Opens the editor's drop-down rather than being a plain button.</summary>
        Friend ReadOnly Property IsDropDown As Boolean
            Get
                Return Kind = ButtonPredefines.Combo OrElse Kind = ButtonPredefines.DropDown
            End Get
        End Property
    End Class

    Public Class EditorButtonCollection
        Inherits Collection(Of EditorButton)
        Friend Changed As Action

        Public Sub AddRange(buttons As EditorButton())
            For Each b In buttons
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            MyBase.InsertItem(index, item)
            Renumber()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Renumber()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Renumber()
        End Sub

        Private Sub Renumber()
            For i = 0 To Count - 1
                Me(i).Index = i
            Next
            Changed?.Invoke()
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Class LookUpColumnInfo
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Visible As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(fieldName As String, caption As String)
            Me.FieldName = fieldName
            Me.Caption = caption
        End Sub

        ''' <summary>
        ''' Only fieldName, caption and visible are kept. The DevExpress LookUpColumnInfo
        ''' constructor also stores width, formatType, formatString, alignment, sortOrder and
        ''' allowSort in the column's Width, FormatType, FormatString, Alignment, SortOrder and
        ''' AllowSort properties; this stub has no such properties and drops those arguments.
        ''' </summary>
        Public Sub New(fieldName As String, caption As String, width As Integer, formatType As FormatType, formatString As String, visible As Boolean,
                       alignment As HorzAlignment, sortOrder As Data.ColumnSortOrder, allowSort As DefaultBoolean)
            Me.New(fieldName, caption)
            Me.Visible = visible
        End Sub
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits Collection(Of LookUpColumnInfo)
        Public Sub AddRange(columns As LookUpColumnInfo())
            For Each c In columns
                Add(c)
            Next
        End Sub
    End Class

    Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String = ""
        Public Sub New()
        End Sub
        Public Sub New(value As Object, description As String)
            Me.Value = value
            Me.Description = description
        End Sub
    End Class

    ''' <summary>A list that tells its editor when it changes.</summary>
    Public Class NotifyingCollection(Of T)
        Inherits Collection(Of T)
        Friend Changed As Action

        Public Sub AddRange(items As T())
            For Each i In items
                MyBase.InsertItem(Count, i)
            Next
            Changed?.Invoke()
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Changed?.Invoke()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed?.Invoke()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Changed?.Invoke()
        End Sub
    End Class

    Public Class ComboBoxItemCollection
        Inherits NotifyingCollection(Of Object)
    End Class

    Public Class RadioGroupItemCollection
        Inherits NotifyingCollection(Of RadioGroupItem)
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Mask
    Public Enum MaskType
        DateTime
        Numeric
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

    ''' <summary>Named mask settings; a numeric mask manager makes the editor's value a number.</summary>
    Public Class MaskSettings
        Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public Sub [Set](name As String, value As Object)
            _values(name) = value
        End Sub
        Friend ReadOnly Property Mask As String
            Get
                Return If(_values.ContainsKey("mask"), CStr(_values("mask")), "")
            End Get
        End Property

        Friend ReadOnly Property IsNumeric As Boolean
            Get
                Return _values.ContainsKey("MaskManagerType") AndAlso Equals(_values("MaskManagerType"), GetType(DevExpress.Data.Mask.NumericMaskManager))
            End Get
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ''' <summary>Settings of an editor, shared by a stand-alone editor or a grid column.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private _readOnly As Boolean
        Friend Changed As Action
        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        ''' <summary>
        ''' The enum here has only NoBorder, so an unset BorderStyle reads as NoBorder in this stub,
        ''' unlike DevExpress, where a repository item's BorderStyle starts as BorderStyles.Default.
        ''' </summary>
        Public Property BorderStyle As Controls.BorderStyles
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject
        Public Property UseReadOnlyAppearance As Boolean = True
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                Changed?.Invoke()
            End Set
        End Property

        ''' <summary>Text a grid cell shows for a value.</summary>
        Public Overridable Function GetDisplayText(value As Object) As String
            Return New FormatInfo().GetDisplayText(value)
        End Function

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
            Changed?.Invoke()
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private _maxLength As Integer
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property Mask As New Mask.MaskProperties
        Public ReadOnly Property MaskSettings As New Mask.MaskSettings
        Public Property UseMaskAsDisplayFormat As Boolean
        Public Property NullText As String = ""
        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(value As Integer)
                _maxLength = value
                Changed?.Invoke()
            End Set
        End Property

        Friend ReadOnly Property IsNumeric As Boolean
            Get
                Return Mask.MaskType = XtraEditors.Mask.MaskType.Numeric OrElse MaskSettings.IsNumeric
            End Get
        End Property

        ''' <summary>A numeric mask also formats the shown number when no display format is set.</summary>
        Public Overrides Function GetDisplayText(value As Object) As String
            Dim mask = If(Me.Mask.MaskType = XtraEditors.Mask.MaskType.Numeric, Me.Mask.EditMask, MaskSettings.Mask)
            If DisplayFormat.FormatString = "" AndAlso IsNumeric AndAlso mask <> "" AndAlso TypeOf value Is IFormattable Then
                Try
                    Return CType(value, IFormattable).ToString(mask, Nothing)
                Catch ex As FormatException
                End Try
            End If
            Return DisplayFormat.GetDisplayText(value)
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private _style As Controls.TextEditStyles
        Public ReadOnly Property Buttons As New Controls.EditorButtonCollection
        Public Event ButtonClick As Controls.ButtonPressedEventHandler

        Public Sub New()
            Buttons.Add(New Controls.EditorButton)
            Buttons.Changed = Sub() Changed?.Invoke()
        End Sub

        Public Property TextEditStyle As Controls.TextEditStyles
            Get
                Return _style
            End Get
            Set(value As Controls.TextEditStyles)
                _style = value
                Changed?.Invoke()
            End Set
        End Property

        ''' <summary>The designer lists every button, so the default one goes when it starts.</summary>
        Public Overrides Sub BeginInit()
            Buttons.Clear()
        End Sub

        ''' <summary>Raises ButtonClick as a press of the button does (sender: the editor).</summary>
        Public Sub RaiseButtonClick(sender As Object, e As Controls.ButtonPressedEventArgs)
            RaiseEvent ButtonClick(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Public Property AllowDropDownWhenReadOnly As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property Items As New Controls.ComboBoxItemCollection

        Public Sub New()
            Buttons(0).Kind = Controls.ButtonPredefines.Combo
            Items.Changed = Sub() Changed?.Invoke()
        End Sub
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemButtonEdit

        Public Sub New()
            Buttons(0).Kind = Controls.ButtonPredefines.Combo
        End Sub

    End Class

    ''' <summary>A drop-down list over DataSource rows: the value is ValueMember, the text DisplayMember.</summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemButtonEdit
        Private _source As Object
        Private _display As String = ""
        Private _value As String = ""
        Public ReadOnly Property Columns As New Controls.LookUpColumnInfoCollection

        Public Sub New()
            Buttons(0).Kind = Controls.ButtonPredefines.Combo
        End Sub

        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                Changed?.Invoke()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _display
            End Get
            Set(value As String)
                _display = If(value, "")
                Changed?.Invoke()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _value
            End Get
            Set(value As String)
                _value = If(value, "")
                Changed?.Invoke()
            End Set
        End Property

        ''' <summary>The rows of DataSource (a DataTable, DataView or DataSet's first table).</summary>
        Friend Function Rows() As DataView
            If TypeOf _source Is DataTable Then Return CType(_source, DataTable).DefaultView
            If TypeOf _source Is DataView Then Return CType(_source, DataView)
            If TypeOf _source Is DataSet AndAlso CType(_source, DataSet).Tables.Count > 0 Then Return CType(_source, DataSet).Tables(0).DefaultView
            Return Nothing
        End Function

        Friend Function FindRow(value As Object) As DataRowView
            Dim view = Rows()
            If view Is Nothing OrElse value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            Dim member = If(ValueMember <> "", ValueMember, DisplayMember)
            If Not view.Table.Columns.Contains(member) Then Return Nothing
            Dim key = value.ToString()
            For Each r As DataRowView In view
                If r(member).ToString() = key Then Return r
            Next
            Return Nothing
        End Function

        Friend Function RowValue(r As DataRowView) As Object
            Return r(If(ValueMember <> "", ValueMember, DisplayMember))
        End Function

        Friend Function RowText(r As DataRowView) As String
            Dim member = If(DisplayMember <> "", DisplayMember, ValueMember)
            If Not r.DataView.Table.Columns.Contains(member) Then Return ""
            Return r(member).ToString()
        End Function

        Public Overrides Function GetDisplayText(value As Object) As String
            Dim r = FindRow(value)
            If r Is Nothing Then Return If(value Is Nothing OrElse TypeOf value Is DBNull OrElse Rows() IsNot Nothing, NullText, value.ToString())
            Return RowText(r)
        End Function
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private _caption As String = ""
        Public Property NullStyle As Controls.StyleIndeterminate
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                Changed?.Invoke()
            End Set
        End Property
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Private _sizeMode As Controls.PictureSizeMode
        Public Property AllowFocused As Boolean = True
        Public Property ShowMenu As Boolean = True
        Public Property ShowCameraMenuItem As Controls.CameraMenuItemVisibility
        Public Property SizeMode As Controls.PictureSizeMode
            Get
                Return _sizeMode
            End Get
            Set(value As Controls.PictureSizeMode)
                _sizeMode = value
                Changed?.Invoke()
            End Set
        End Property
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Public ReadOnly Property Items As New Controls.RadioGroupItemCollection
        Public Sub New()
            Items.Changed = Sub() Changed?.Invoke()
        End Sub
    End Class

    Public Class RepositoryItemCollection
        Inherits Collection(Of RepositoryItem)
        Public Sub AddRange(items As RepositoryItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class
End Namespace
