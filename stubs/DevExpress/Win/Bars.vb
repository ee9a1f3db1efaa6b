' Stand-in for DevExpress WinForms controls: bar manager, bars and bar items shown as tool strips.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace DevExpress.XtraBars
    Public Enum BarDockStyle
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    Public Enum BarCanDockStyle
        All
        Bottom
    End Enum

    Public Enum BarItemVisibility
        Never = 1
    End Enum

    Public Enum BarItemPaintStyle
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarLinkUserDefines
        PaintStyle
    End Enum

    Public Class BarShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
    End Class

    Public Class BarItemImageOptions
        Public Property Image As Image
        Public Property LargeImage As Image
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ''' <summary>A command of a bar or menu; each place it is shown is a tool strip item kept in step.</summary>
    Public Class BarItem
        Inherits Component
        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility
        Friend ReadOnly Shown As New List(Of ToolStripItem)
        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property ItemShortcut As BarShortcut
        Public ReadOnly Property ImageOptions As New BarItemImageOptions
        Friend Property Manager As BarManager
        Public Event ItemClick As ItemClickEventHandler

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                For Each t In Shown
                    t.Text = value
                Next
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                For Each t In Shown
                    t.Enabled = value
                Next
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                For Each t In Shown
                    t.Visible = IsVisible
                Next
            End Set
        End Property

        Friend ReadOnly Property IsVisible As Boolean
            Get
                Return _visibility <> BarItemVisibility.Never
            End Get
        End Property

        ''' <summary>Clicks the item from code, as a user's click does (only when enabled).</summary>
        Public Sub PerformClick()
            If _enabled Then RaiseEvent ItemClick(If(CObj(Manager), Me), New ItemClickEventArgs(Me))
        End Sub

        ''' <summary>Makes the tool strip item that shows this item in a bar or a menu.</summary>
        Friend Overridable Function CreateShown(inMenu As Boolean) As ToolStripItem
            Dim t As ToolStripItem
            If inMenu Then t = New ToolStripMenuItem() Else t = New ToolStripButton()
            Prepare(t)
            AddHandler t.Click, Sub() PerformClick()
            Return t
        End Function

        Protected Sub Prepare(t As ToolStripItem)
            t.Text = _caption
            t.Name = Name
            t.Image = ImageOptions.Image
            t.Enabled = _enabled
            t.Visible = IsVisible
            t.DisplayStyle = If(t.Image Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.ImageAndText)
            Shown.Add(t)
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    ''' <summary>A caption only.</summary>
    Public Class BarHeaderItem
        Inherits BarItem
        Friend Overrides Function CreateShown(inMenu As Boolean) As ToolStripItem
            Dim t As New ToolStripLabel()
            Prepare(t)
            Return t
        End Function
    End Class

    ''' <summary>A drop-down menu of the items in LinksPersistInfo.</summary>
    Public Class BarSubItem
        Inherits BarItem
        Public ReadOnly Property LinksPersistInfo As New LinksInfo

        Friend Overrides Function CreateShown(inMenu As Boolean) As ToolStripItem
            Dim t As ToolStripDropDownItem
            If inMenu Then t = New ToolStripMenuItem() Else t = New ToolStripDropDownButton()
            Prepare(t)
            For Each link In LinksPersistInfo
                If link.BeginGroup AndAlso t.DropDownItems.Count > 0 Then t.DropDownItems.Add(New ToolStripSeparator)
                t.DropDownItems.Add(link.Item.CreateShown(True))
            Next
            Return t
        End Function
    End Class

    ''' <summary>One place of an item in a bar or sub-menu.</summary>
    Public Class LinkPersistInfo
        Public Property Item As BarItem
        Public Property BeginGroup As Boolean
        ''' <summary>
        ''' PaintStyle is stored but never read: CreateShown shows text only or image and text
        ''' depending on whether ImageOptions.Image is set, while in DevExpress the link's paint
        ''' style decides how it is drawn.
        ''' </summary>
        Public Property PaintStyle As BarItemPaintStyle

        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub

        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.PaintStyle = paintStyle
        End Sub

        ''' <summary>
        ''' Of these arguments only item, beginGroup and paintStyle are kept, and visible is
        ''' dropped, so a link built hidden still shows in this stub, unlike DevExpress, where it is
        ''' hidden.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, keyTip As String, beginGroup As Boolean, mostRecentlyUsed As Boolean, visible As Boolean,
                       width As Integer, imageIndex As Object, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.BeginGroup = beginGroup
            Me.PaintStyle = paintStyle
        End Sub
    End Class

    Public Class LinksInfo
        Inherits Collection(Of LinkPersistInfo)
        Public Sub AddRange(links As LinkPersistInfo())
            For Each l In links
                Add(l)
            Next
        End Sub
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawBorder As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>A tool bar; shown as a ToolStrip in its dock control.</summary>
    Public Class Bar
        Private _visible As Boolean = True
        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property FloatLocation As Point
        Public Property StandaloneBarDockControl As StandaloneBarDockControl
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Friend Strip As ToolStrip

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Strip IsNot Nothing Then
                    Strip.Visible = value
                    CType(Strip.Parent, BarDockControl)?.FitHeight()
                End If
            End Set
        End Property

        Friend Function CreateStrip() As ToolStrip
            ' The grip is always hidden and OptionsBar is never read, so DrawDragBorder, MultiLine
            ' and UseWholeRow change nothing here, unlike DevExpress, where they shape the bar.
            Strip = New ToolStrip With {.Dock = System.Windows.Forms.DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden, .Text = Text, .Name = BarName, .Visible = _visible, .Tag = Me}
            For Each link In LinksPersistInfo
                If link.BeginGroup AndAlso Strip.Items.Count > 0 Then Strip.Items.Add(New ToolStripSeparator)
                Strip.Items.Add(link.Item.CreateShown(False))
            Next
            Return Strip
        End Function
    End Class

    Public Class BarCollection
        Inherits Collection(Of Bar)
        Public Sub AddRange(bars As Bar())
            For Each b In bars
                Add(b)
            Next
        End Sub
    End Class

    Public Class BarItemCollection
        Inherits Collection(Of BarItem)
        Public Sub AddRange(items As BarItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    ''' <summary>The strip of the form's top, bottom, left or right edge that holds bars.</summary>
    Public Class BarDockControl
        Inherits Control
        Public Property Manager As BarManager

        Friend Sub FitHeight()
            Dim h = 0
            For Each c As Control In Controls
                Dim b = TryCast(c.Tag, Bar)
                If b IsNot Nothing AndAlso b.Visible Then h += Math.Max(c.Height, c.PreferredSize.Height)
            Next
            If Dock <> DockStyle.Left AndAlso Dock <> DockStyle.Right Then Height = h
        End Sub
    End Class

    Public Class StandaloneBarDockControl
        Inherits BarDockControl
    End Class

    ''' <summary>Shows its bars in the dock controls when the designer's set-up ends; item shortcuts work on the form.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Private _form As Control
        Public ReadOnly Property Bars As New BarCollection
        Public ReadOnly Property Items As New BarItemCollection
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public Property MaxItemId As Integer
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(value As Control)
                _form = value
                Dim f = TryCast(value, System.Windows.Forms.Form)
                If f IsNot Nothing Then
                    f.KeyPreview = True
                    AddHandler f.KeyDown, AddressOf FormKeyDown
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each i In Items
                i.Manager = Me
            Next
            For Each b In Bars
                Dim host As BarDockControl = b.StandaloneBarDockControl
                If b.DockStyle <> BarDockStyle.Standalone OrElse host Is Nothing Then
                    Dim side = If(b.DockStyle = BarDockStyle.Bottom, DockStyle.Bottom, If(b.DockStyle = BarDockStyle.Left, DockStyle.Left, If(b.DockStyle = BarDockStyle.Right, DockStyle.Right, DockStyle.Top)))
                    host = DockControls.FirstOrDefault(Function(d) d.Dock = side)
                End If
                If host Is Nothing Then Continue For
                For Each link In b.LinksPersistInfo
                    link.Item.Manager = Me
                Next
                ' DockRow, DockCol and FloatLocation are not read: bars go into their dock control
                ' in the order of Bars, whereas DevExpress places them by row and column.
                Dim strip = b.CreateStrip()
                host.Controls.Add(strip)
                strip.BringToFront()
                host.FitHeight()
            Next
        End Sub

        Private Sub FormKeyDown(sender As Object, e As KeyEventArgs)
            For Each i In Items
                If i.ItemShortcut IsNot Nothing AndAlso i.ItemShortcut.Key = e.KeyData AndAlso i.Enabled AndAlso i.IsVisible Then
                    i.PerformClick()
                    e.Handled = True
                    Return
                End If
            Next
        End Sub
    End Class
End Namespace
