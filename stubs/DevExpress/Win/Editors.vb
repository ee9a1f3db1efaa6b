' Stand-in for DevExpress WinForms controls: the form, editors, containers and tabs over Windows Forms controls.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Class FormIconOptions
        Public Property Image As Image
    End Class

    Public Class XtraForm
        Inherits Form
        ''' <summary>
        ''' The icon image is only stored and the form's Icon is not set from it, unlike DevExpress,
        ''' where IconOptions.Image becomes the form's icon.
        ''' </summary>
        Public ReadOnly Property IconOptions As New FormIconOptions
    End Class

    Public Class LabelControl
        Inherits Label
        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button
    End Class

    Public Class ImageOptionsHolder
        Public Property Image As Image
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property CaptionImageOptions As New ImageOptionsHolder
        Public Property CustomHeaderButtonsLocation As GroupElementLocation
        Public Property GroupStyle As GroupStyle
        ''' <summary>
        ''' ShowCaption, CaptionImageOptions and Appearance are only stored: the group box keeps
        ''' drawing its Text in default colours, whereas DevExpress hides the caption when
        ''' ShowCaption is False.
        ''' </summary>
        Public Property ShowCaption As Boolean = True
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' This BorderStyle is only stored and shadows the Panel one, so the drawn border never
        ''' follows it, unlike DevExpress, where it sets the panel's border.
        ''' </summary>
        Public Shadows Property BorderStyle As BorderStyles
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SplitGroupPanel
        Inherits Panel
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Two panels with a splitter; Horizontal puts them side by side.</summary>
    Public Class SplitContainerControl
        Inherits SplitContainer
        Private _position As Integer = -1
        Public Shadows ReadOnly Property Panel1 As New SplitGroupPanel With {.Dock = DockStyle.Fill}
        Public Shadows ReadOnly Property Panel2 As New SplitGroupPanel With {.Dock = DockStyle.Fill}

        Public Sub New()
            MyBase.Panel1.Controls.Add(Panel1)
            MyBase.Panel2.Controls.Add(Panel2)
        End Sub

        Public Property Horizontal As Boolean
            Get
                Return Orientation = Orientation.Vertical
            End Get
            Set(value As Boolean)
                Orientation = If(value, Orientation.Vertical, Orientation.Horizontal)
                ApplyPosition()
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(value As Integer)
                _position = value
                ApplyPosition()
            End Set
        End Property

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            ApplyPosition()
        End Sub

        Private Sub ApplyPosition()
            Dim room = If(Horizontal, Width, Height) - SplitterWidth - Panel2MinSize
            If _position > 0 AndAlso _position <= room AndAlso _position >= Panel1MinSize Then
                SplitterDistance = _position
                _position = -1
            End If
        End Sub
    End Class

    Public Class XtraTabPageImageOptions
        Public Property Image As Image
    End Class

    ''' <summary>Base of the editors: a control around a Windows Forms control, with EditValue and Properties.</summary>
    Public MustInherit Class BaseEdit
        Inherits Control
        Private _value As Object
        Public Property MenuManager As Object
        Public Property EnterMoveNextControl As Boolean
        Public Event EditValueChanged As EventHandler

        Protected Sub New(props As RepositoryItem)
            PropertiesItem = props
            props.Changed = AddressOf ApplyProperties
            SetStyle(ControlStyles.Selectable, False)
            Size = New Size(100, 20)
        End Sub

        Friend ReadOnly Property PropertiesItem As RepositoryItem

        Public Overridable Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                SetEditValue(value, True)
            End Set
        End Property

        ''' <summary>Stores a new value, shows it if asked, and raises EditValueChanged when it differs.</summary>
        Protected Sub SetEditValue(value As Object, show As Boolean)
            Dim changed = Not Equals(_value, value)
            _value = value
            If show Then ShowValue()
            If changed Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Sub ShowValue()
        End Sub

        Protected Overridable Sub ApplyProperties()
        End Sub

        ''' <summary>Focuses the inner control (the editor itself takes no focus, so Tab passes through it).</summary>
        Public Shadows Function Focus() As Boolean
            Return Controls.Count > 0 AndAlso Controls(0).Focus()
        End Function

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            ApplyProperties()
        End Sub

        ''' <summary>Passes a key of the inner control on as the editor's own KeyDown; Enter may move on.</summary>
        Protected Sub InnerKeyDown(sender As Object, e As KeyEventArgs)
            OnKeyDown(e)
            If Not e.Handled AndAlso EnterMoveNextControl AndAlso e.KeyCode = Keys.Enter AndAlso Parent IsNot Nothing Then
                Parent.SelectNextControl(Me, True, True, True, True)
                e.Handled = True
            End If
        End Sub
    End Class

    ''' <summary>A text box editor; EditValue is the typed text, or a number with a numeric mask.</summary>
    Public Class TextEdit
        Inherits BaseEdit
        Protected Friend ReadOnly Box As TextBox
        Private _showing As Boolean

        Public Sub New()
            Me.New(New RepositoryItemTextEdit)
        End Sub

        Protected Sub New(props As RepositoryItemTextEdit)
            MyBase.New(props)
            Box = New TextBox With {.Dock = DockStyle.Fill}
            Controls.Add(Box)
            AddHandler Box.TextChanged, AddressOf BoxTextChanged
            AddHandler Box.KeyDown, AddressOf InnerKeyDown
        End Sub

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return CType(PropertiesItem, RepositoryItemTextEdit)
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                If Box Is Nothing Then Return MyBase.Text
                Return Box.Text
            End Get
            Set(value As String)
                If Box Is Nothing Then
                    MyBase.Text = value
                Else
                    Box.Text = value
                End If
            End Set
        End Property

        Private Sub BoxTextChanged(sender As Object, e As EventArgs)
            If Not _showing Then SetEditValue(ParseText(Box.Text), False)
            OnTextChanged(EventArgs.Empty)
        End Sub

        ''' <summary>The value for typed text.</summary>
        Protected Overridable Function ParseText(text As String) As Object
            If Properties.IsNumeric Then
                Dim d As Decimal
                If Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then Return d
                Return If(text = "", CObj(Nothing), text)
            End If
            Return text
        End Function

        Protected Overridable Function DisplayText(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Properties.NullText
            Return Properties.GetDisplayText(value)
        End Function

        Protected Overrides Sub ShowValue()
            _showing = True
            Try
                Box.Text = DisplayText(EditValue)
            Finally
                _showing = False
            End Try
        End Sub

        Protected Overrides Sub ApplyProperties()
            Dim p = Properties
            Box.ReadOnly = p.ReadOnly OrElse Not IsTextEditable()
            ' A MaxLength of zero caps the box at 32767 characters here, while in DevExpress zero
            ' means no limit.
            Box.MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
            Dim look = If(p.ReadOnly AndAlso p.AppearanceReadOnly.Options.UseBackColor, p.AppearanceReadOnly, p.Appearance)
            If look.Options.UseBackColor Then
                Box.BackColor = look.BackColor
            ElseIf Not p.ReadOnly Then
                Box.BackColor = SystemColors.Window
            End If
            If p.Appearance.Options.UseForeColor Then Box.ForeColor = p.Appearance.ForeColor
            If p.Appearance.Options.UseFont AndAlso p.Appearance.Font IsNot Nothing Then Box.Font = p.Appearance.Font
            If p.Appearance.Options.UseTextOptions Then
                Box.TextAlign = If(p.Appearance.TextOptions.HAlignment = HorzAlignment.Far, HorizontalAlignment.Right,
                                If(p.Appearance.TextOptions.HAlignment = HorzAlignment.Center, HorizontalAlignment.Center, HorizontalAlignment.Left))
            End If
        End Sub

        Protected Overridable Function IsTextEditable() As Boolean
            Return True
        End Function
    End Class

    Public Class MemoEdit
        Inherits TextEdit
        Public Sub New()
            MyBase.New(New RepositoryItemMemoEdit)
            Box.Multiline = True
            Box.AcceptsReturn = True
            Box.ScrollBars = ScrollBars.Vertical
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If Box IsNot Nothing Then Box.Size = ClientSize
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(PropertiesItem, RepositoryItemMemoEdit)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A text editor with buttons on its right; a press raises ButtonClick with the button (e.Button.Index).
    ''' In a drop-down editor the first button (or a Combo one) also opens the list.
    ''' </summary>
    Public Class ButtonEdit
        Inherits TextEdit
        Private ReadOnly _buttons As New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .WrapContents = False, .Margin = Padding.Empty, .Padding = Padding.Empty}
        Private _drop As ToolStripDropDown
        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            Me.New(New RepositoryItemButtonEdit)
        End Sub

        Protected Sub New(props As RepositoryItemButtonEdit)
            MyBase.New(props)
            Controls.Add(_buttons)
            AddHandler Box.MouseDown, AddressOf BoxMouseDown
            ShowButtons()
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(PropertiesItem, RepositoryItemButtonEdit)
            End Get
        End Property

        ''' <summary>Presses a button from code, as a click on it does.</summary>
        Public Sub PerformClick(button As EditorButton)
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(button))
        End Sub

        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            ShowButtons()
        End Sub

        Protected Overrides Function IsTextEditable() As Boolean
            Return Properties.TextEditStyle = TextEditStyles.Standard
        End Function

        Private Sub ShowButtons()
            If _buttons Is Nothing Then Return
            _buttons.Controls.Clear()
            For Each b In Properties.Buttons
                If Not b.Visible Then Continue For
                Dim btn As New Button With {.Width = 22, .Height = Math.Max(Height, 18), .Margin = Padding.Empty, .Enabled = b.Enabled, .Tag = b, .TabStop = False}
                Select Case b.Kind
                    Case ButtonPredefines.Ellipsis, ButtonPredefines.Combo, ButtonPredefines.DropDown, ButtonPredefines.Delete
                        btn.Image = Glyph(b.Kind)
                    Case Else
                        If b.ImageOptions.Image IsNot Nothing Then
                            btn.Image = New Bitmap(b.ImageOptions.Image, 14, 14)
                        Else
                            btn.Text = If(b.Caption <> "", b.Caption, "•")
                            btn.AutoSize = b.Caption <> ""
                        End If
                End Select
                AddHandler btn.Click, Sub(s, e) ButtonPressed(CType(CType(s, Button).Tag, EditorButton))
                _buttons.Controls.Add(btn)
            Next
        End Sub

        ''' <summary>Three dots, a down arrow or a cross, drawn (fonts may lack such signs).</summary>
        Friend Shared Function Glyph(kind As ButtonPredefines) As Bitmap
            Dim bmp As New Bitmap(12, 12)
            Using g = Graphics.FromImage(bmp)
                Select Case kind
                    Case ButtonPredefines.Ellipsis
                        For x = 1 To 9 Step 4
                            g.FillRectangle(Brushes.Black, x, 8, 2, 2)
                        Next
                    Case ButtonPredefines.Delete
                        g.DrawLine(Pens.Black, 2, 2, 9, 9)
                        g.DrawLine(Pens.Black, 2, 9, 9, 2)
                    Case Else
                        g.FillPolygon(Brushes.Black, {New Point(2, 4), New Point(10, 4), New Point(6, 8)})
                End Select
            End Using
            Return bmp
        End Function

        Private Sub ButtonPressed(b As EditorButton)
            If b.IsDropDown OrElse (b.Index = 0 AndAlso b.Kind <> ButtonPredefines.Delete) Then ShowPopup()
            PerformClick(b)
        End Sub

        Private Sub BoxMouseDown(sender As Object, e As MouseEventArgs)
            If Box.ReadOnly AndAlso Not Properties.ReadOnly Then ShowPopup()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not e.Handled AndAlso (e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down)) Then
                ShowPopup()
                e.Handled = True
            End If
        End Sub

        ''' <summary>Opens the editor's drop-down list, if it has one.</summary>
        Public Sub ShowPopup()
            Dim content = CreatePopup()
            If content Is Nothing Then Return
            Dim host As New ToolStripControlHost(content) With {.AutoSize = False, .Size = content.Size, .Margin = Padding.Empty, .Padding = Padding.Empty}
            _drop = New ToolStripDropDown With {.Padding = Padding.Empty}
            _drop.Items.Add(host)
            _drop.Show(Me, New Point(0, Height))
            content.Focus()
        End Sub

        Protected Sub ClosePopup()
            If _drop IsNot Nothing Then _drop.Close()
            _drop = Nothing
        End Sub

        Protected Overridable Function CreatePopup() As Control
            Return Nothing
        End Function

        ''' <summary>A list for a drop-down: a click or Enter on an entry calls pick with its index.</summary>
        Protected Function PopupList(texts As IEnumerable(Of String), pick As Action(Of Integer)) As ListBox
            Dim list As New ListBox With {.Width = Math.Max(Width, 120), .IntegralHeight = False, .Font = Font}
            For Each t In texts
                list.Items.Add(t)
            Next
            list.Height = Math.Min(200, Math.Max(2, list.Items.Count) * (list.ItemHeight + 2) + 8)
            Dim choose = Sub()
                             If list.SelectedIndex >= 0 Then
                                 Dim i = list.SelectedIndex
                                 ClosePopup()
                                 pick(i)
                             End If
                         End Sub
            AddHandler list.MouseClick, Sub() choose()
            AddHandler list.KeyDown, Sub(s, e)
                                         If e.KeyCode = Keys.Enter Then choose()
                                     End Sub
            Return list
        End Function
    End Class

    ''' <summary>A button editor with a list of Items; EditValue is the chosen item or the typed text.</summary>
    Public Class ComboBoxEdit
        Inherits ButtonEdit
        Public Sub New()
            MyBase.New(New RepositoryItemComboBox)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return CType(PropertiesItem, RepositoryItemComboBox)
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                For i = 0 To Properties.Items.Count - 1
                    If Same(Properties.Items(i), EditValue) Then Return i
                Next
                Return -1
            End Get
            Set(value As Integer)
                EditValue = If(value >= 0 AndAlso value < Properties.Items.Count, Properties.Items(value), Nothing)
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Dim i = SelectedIndex
                Return If(i >= 0, Properties.Items(i), Nothing)
            End Get
            Set(value As Object)
                EditValue = value
            End Set
        End Property

        Private Shared Function Same(a As Object, b As Object) As Boolean
            Return a IsNot Nothing AndAlso b IsNot Nothing AndAlso (Equals(a, b) OrElse a.ToString() = b.ToString())
        End Function

        Protected Overrides Function ParseText(text As String) As Object
            For Each item In Properties.Items
                If item IsNot Nothing AndAlso item.ToString() = text Then Return item
            Next
            Return text
        End Function

        Protected Overrides Function CreatePopup() As Control
            If Properties.Items.Count = 0 Then Return Nothing
            Return PopupList(Properties.Items.Select(Function(i) If(i Is Nothing, "", i.ToString())), Sub(i) SelectedIndex = i)
        End Function
    End Class

    ''' <summary>A drop-down over DataSource rows: EditValue is the ValueMember value, Text its DisplayMember text.</summary>
    Public Class LookUpEdit
        Inherits ButtonEdit
        Public Sub New()
            MyBase.New(New RepositoryItemLookUpEdit)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return CType(PropertiesItem, RepositoryItemLookUpEdit)
            End Get
        End Property

        Protected Overrides Function IsTextEditable() As Boolean
            Return False
        End Function

        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            ShowValue()
        End Sub

        Protected Overrides Function DisplayText(value As Object) As String
            Return Properties.GetDisplayText(value)
        End Function

        Protected Overrides Function CreatePopup() As Control
            Dim rows = Properties.Rows()
            If rows Is Nothing Then Return Nothing
            Dim shown = Properties.Columns.Where(Function(c) c.Visible AndAlso rows.Table.Columns.Contains(c.FieldName)).ToList()
            Dim texts As New List(Of String)
            For Each r As DataRowView In rows
                ' The popup is a plain list whose entries join the visible columns' texts with
                ' three spaces and have no headers, unlike DevExpress, whose lookup popup shows
                ' the columns under headers.
                texts.Add(If(shown.Count = 0, Properties.RowText(r), String.Join("   ", shown.Select(Function(c) r(c.FieldName).ToString()))))
            Next
            Return PopupList(texts, Sub(i) EditValue = Properties.RowValue(rows(i)))
        End Function
    End Class

    ''' <summary>A date editor: EditValue is a Date or Nothing; text typed or a date picked from a calendar.</summary>
    Public Class DateEdit
        Inherits ButtonEdit
        Public Sub New()
            MyBase.New(New RepositoryItemDateEdit)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return CType(PropertiesItem, RepositoryItemDateEdit)
            End Get
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return MyBase.EditValue
            End Get
            Set(value As Object)
                If TypeOf value Is String Then value = ParseText(CStr(value))
                If TypeOf value Is DBNull Then value = Nothing
                MyBase.EditValue = value
            End Set
        End Property

        Protected Overrides Function ParseText(text As String) As Object
            Dim d As Date
            If Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d
            Return Nothing
        End Function

        Protected Overrides Function CreatePopup() As Control
            Dim cal As New MonthCalendar With {.MaxSelectionCount = 1}
            If TypeOf EditValue Is Date Then cal.SetDate(CDate(EditValue))
            AddHandler cal.DateSelected, Sub(s, e)
                                             ClosePopup()
                                             EditValue = e.Start.Date
                                         End Sub
            Return cal
        End Function
    End Class

    Public Class CheckEdit
        Inherits BaseEdit
        Private ReadOnly _box As New CheckBox With {.Dock = DockStyle.Fill}
        Public Event CheckedChanged As EventHandler

        Public Sub New()
            MyBase.New(New RepositoryItemCheckEdit)
            Controls.Add(_box)
            AddHandler _box.CheckedChanged, Sub()
                                                 SetEditValue(_box.Checked, False)
                                                 RaiseEvent CheckedChanged(Me, EventArgs.Empty)
                                             End Sub
            AddHandler _box.KeyDown, AddressOf InnerKeyDown
            SetEditValue(False, False)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return CType(PropertiesItem, RepositoryItemCheckEdit)
            End Get
        End Property

        Public Property Checked As Boolean
            Get
                Return _box.Checked
            End Get
            Set(value As Boolean)
                _box.Checked = value
            End Set
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return _box.Checked
            End Get
            Set(value As Object)
                _box.Checked = value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso CBool(value)
            End Set
        End Property

        Protected Overrides Sub ApplyProperties()
            _box.Text = Properties.Caption
            ' ReadOnly disables the check box, so it greys out and cannot take focus, whereas a
            ' read-only DevExpress CheckEdit keeps its normal look and only refuses changes.
            _box.Enabled = Not Properties.ReadOnly
        End Sub
    End Class

    ''' <summary>A picture; EditValue is an Image or the bytes of one.</summary>
    Public Class PictureEdit
        Inherits BaseEdit
        Private ReadOnly _pic As New PictureBox With {.Dock = DockStyle.Fill}

        Public Sub New()
            MyBase.New(New RepositoryItemPictureEdit)
            Controls.Add(_pic)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return CType(PropertiesItem, RepositoryItemPictureEdit)
            End Get
        End Property

        Public Property Image As Image
            Get
                Return _pic.Image
            End Get
            Set(value As Image)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub ShowValue()
            Dim v = EditValue
            If TypeOf v Is Byte() Then
                Using ms As New IO.MemoryStream(CType(v, Byte()))
                    _pic.Image = New Bitmap(Image.FromStream(ms))
                End Using
            Else
                _pic.Image = TryCast(v, Image)
            End If
        End Sub

        Protected Overrides Sub ApplyProperties()
            Select Case Properties.SizeMode
                Case PictureSizeMode.Clip : _pic.SizeMode = PictureBoxSizeMode.Normal
                Case PictureSizeMode.Stretch : _pic.SizeMode = PictureBoxSizeMode.StretchImage
                Case Else : _pic.SizeMode = PictureBoxSizeMode.Zoom
            End Select
        End Sub
    End Class

    ''' <summary>Radio buttons from Properties.Items; EditValue is the checked item's Value.</summary>
    Public Class RadioGroup
        Inherits BaseEdit
        Private ReadOnly _panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = True, .Margin = Padding.Empty}
        Private _showing As Boolean

        Public Sub New()
            MyBase.New(New RepositoryItemRadioGroup)
            Controls.Add(_panel)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return CType(PropertiesItem, RepositoryItemRadioGroup)
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                For i = 0 To Properties.Items.Count - 1
                    If Equals(Properties.Items(i).Value, EditValue) OrElse (EditValue IsNot Nothing AndAlso Properties.Items(i).Value IsNot Nothing AndAlso Properties.Items(i).Value.ToString() = EditValue.ToString()) Then Return i
                Next
                Return -1
            End Get
            Set(value As Integer)
                EditValue = If(value >= 0 AndAlso value < Properties.Items.Count, Properties.Items(value).Value, Nothing)
            End Set
        End Property

        Protected Overrides Sub ApplyProperties()
            _panel.Controls.Clear()
            For i = 0 To Properties.Items.Count - 1
                Dim index = i
                Dim rb As New RadioButton With {.Text = Properties.Items(i).Description, .AutoSize = True, .Margin = New Padding(2, 2, 6, 0)}
                AddHandler rb.CheckedChanged, Sub(s, e)
                                                  If Not _showing AndAlso CType(s, RadioButton).Checked Then SetEditValue(Properties.Items(index).Value, False)
                                              End Sub
                AddHandler rb.KeyDown, AddressOf InnerKeyDown
                _panel.Controls.Add(rb)
            Next
            ShowValue()
        End Sub

        Protected Overrides Sub ShowValue()
            _showing = True
            Try
                Dim sel = SelectedIndex
                For i = 0 To _panel.Controls.Count - 1
                    CType(_panel.Controls(i), RadioButton).Checked = (i = sel)
                Next
            Finally
                _showing = False
            End Try
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraTab
    Public Class XtraTabPage
        Inherits TabPage
        Public ReadOnly Property ImageOptions As New XtraEditors.XtraTabPageImageOptions
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
