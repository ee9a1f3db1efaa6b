' Stand-in for DevExpress WinForms controls: grid control, grid view and columns over a DataGridView bound to a DataTable.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Globalization
Imports System.Xml.Linq
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid
    ''' <summary>A control holding a DataGridView; its MainView (a GridView) shows DataSource.</summary>
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize
        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Private _source As Object
        Private _view As BaseView
        Public ReadOnly Property InnerGrid As New GridTable With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .AllowUserToOrderColumns = True, .BackgroundColor = SystemColors.Window}
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property ViewCollection As New ViewList
        Public Property MenuManager As Object

        Public Sub New()
            Controls.Add(InnerGrid)
            AddHandler InnerGrid.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler InnerGrid.KeyDown, Sub(s, e) OnKeyDown(e)
        End Sub

        Public Property MainView As BaseView
            Get
                Return _view
            End Get
            Set(value As BaseView)
                _view = value
                If value IsNot Nothing Then value.GridControl = Me
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                TryCast(_view, GridView)?.Bind()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The DataGridView of a grid control; Enter goes through the view (its KeyDown, EnterMoveNextColumn) and else stays on its row.</summary>
    Public Class GridTable
        Inherits DataGridView
        Friend EnterMovesNext As Func(Of Boolean)

        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            If keyData = Keys.Enter Then
                If IsCurrentCellInEditMode Then
                    If EnterMovesNext IsNot Nothing AndAlso EnterMovesNext() Then
                        EndEdit()
                        MoveNext()
                        Return True
                    End If
                Else
                    OnKeyDown(New KeyEventArgs(keyData))
                    Return True
                End If
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
            If e.KeyData = Keys.Enter Then
                If EnterMovesNext IsNot Nothing AndAlso EnterMovesNext() Then MoveNext()
                Return True
            End If
            Return MyBase.ProcessDataGridViewKey(e)
        End Function

        ''' <summary>Goes to the next visible cell, on to the next row after the last column.</summary>
        Private Sub MoveNext()
            If CurrentCell Is Nothing Then Return
            Dim cols = Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim i = cols.IndexOf(Columns(CurrentCell.ColumnIndex))
            Dim row = CurrentCell.RowIndex
            If i + 1 < cols.Count Then
                CurrentCell = Me(cols(i + 1).Index, row)
            ElseIf row + 1 < Rows.Count Then
                CurrentCell = Me(cols(0).Index, row + 1)
            End If
        End Sub
    End Class

    Public Class ViewList
        Inherits Collection(Of BaseView)
        Public Sub AddRange(views As BaseView())
            For Each v In views
                Add(v)
            Next
        End Sub
    End Class

    ''' <summary>A column footer summary; accepted, not shown.</summary>
    Public Class GridSummaryItem
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
        ''' <summary>
        ''' The constructor ignores all three arguments and stores nothing, and the view never draws
        ''' a footer, unlike DevExpress, where a column summary item keeps its summary type, field
        ''' name and display format and computes the value shown in the column footer.
        ''' </summary>
        Public Sub New(summaryType As Data.SummaryItemType, fieldName As String, displayFormat As String)
        End Sub
    End Class

    Public Class GridSummaryItemCollection
        Inherits Collection(Of GridSummaryItem)
        Public Sub AddRange(items As GridSummaryItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class OptionsColumn
        Friend Changed As Action
        Private _allowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property ShowInCustomizationForm As Boolean = True
        Public Property AllowEdit As Boolean
            Get
                Return _allowEdit
            End Get
            Set(value As Boolean)
                _allowEdit = value
                Changed?.Invoke()
            End Set
        End Property
    End Class

    ''' <summary>A column of a grid view: FieldName of the bound table, shown when Visible, at VisibleIndex.</summary>
    Public Class GridColumn
        Inherits Component
        Private _caption As String = ""
        Private _field As String = ""
        Private _visibleIndex As Integer = -1
        Private _width As Integer = 75
        Private _edit As RepositoryItem
        Public Property Name As String = ""
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property GroupFormat As New FormatInfo
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property Summary As New GridSummaryItemCollection
        Friend View As GridView
        Friend Shown As DataGridViewColumn

        Public Sub New()
            OptionsColumn.Changed = Sub() Changed()
        End Sub

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                If Shown IsNot Nothing Then Shown.HeaderText = HeaderText
            End Set
        End Property

        Friend ReadOnly Property HeaderText As String
            Get
                Return If(_caption <> "", _caption, _field)
            End Get
        End Property

        Public Property FieldName As String
            Get
                Return _field
            End Get
            Set(value As String)
                _field = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visibleIndex >= 0
            End Get
            Set(value As Boolean)
                If value = Visible Then Return
                If value Then
                    _visibleIndex = If(View Is Nothing, 0, View.Columns.Where(Function(c) c.Visible).Count())
                Else
                    _visibleIndex = -1
                End If
                Changed()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = Math.Max(-1, value)
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                If Shown IsNot Nothing AndAlso value > 0 Then Shown.Width = value
            End Set
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return _edit
            End Get
            Set(value As RepositoryItem)
                _edit = value
                Changed()
            End Set
        End Property

        Private Sub Changed()
            View?.ColumnsChanged()
        End Sub

        ''' <summary>The text a cell of this column shows for a value.</summary>
        Friend Function GetDisplayText(value As Object) As String
            If _edit IsNot Nothing AndAlso (DisplayFormat.FormatString = "" OrElse TypeOf _edit Is RepositoryItemLookUpEdit) Then Return _edit.GetDisplayText(value)
            Return DisplayFormat.GetDisplayText(value)
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)
        Private ReadOnly _view As GridView

        Friend Sub New(view As GridView)
            _view = view
        End Sub

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                MyBase.InsertItem(Count, c)
                c.View = _view
            Next
            _view.ColumnsChanged()
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            item.View = _view
            _view.ColumnsChanged()
        End Sub

        ''' <summary>The column showing a field, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class GridColumnSortInfo
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As Data.ColumnSortOrder
        Public Sub New(column As GridColumn, sortOrder As Data.ColumnSortOrder)
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub
    End Class

    Public Class GridColumnSortInfoCollection
        Inherits Collection(Of GridColumnSortInfo)
        Public Sub AddRange(items As GridColumnSortInfo())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Private _grid As GridControl
        Public Property Name As String = ""
        Protected Initializing As Boolean

        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                If value Is _grid Then Return
                _grid = value
                If value IsNot Nothing Then Attach(value)
            End Set
        End Property

        Protected Overridable Sub Attach(grid As GridControl)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = False
        End Sub
    End Class

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
    End Class

    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    Public Class CustomColumnDisplayTextEventArgs
        Inherits EventArgs
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Property DisplayText As String
        Public Sub New(column As GridColumn, value As Object, displayText As String)
            Me.Column = column
            Me.Value = value
            Me.DisplayText = displayText
        End Sub
    End Class

    Public Delegate Sub CustomColumnDisplayTextEventHandler(sender As Object, e As CustomColumnDisplayTextEventArgs)

    Public Class FocusedRowObjectChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    Public Delegate Sub FocusedRowObjectChangedEventHandler(sender As Object, e As FocusedRowObjectChangedEventArgs)

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum GridMultiSelectMode
        CheckBoxRowSelect
    End Enum

    Public Enum DrawFocusRectStyle
        RowFullFocus
    End Enum

    Public Class RowStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    Public Delegate Sub RowStyleEventHandler(sender As Object, e As RowStyleEventArgs)

    ''' <summary>Options whose change the view applies at once.</summary>
    Public Class ViewOptions
        Friend Changed As Action
        Protected Sub Notify()
            Changed?.Invoke()
        End Sub
    End Class

    Public Class GridOptionsBehavior
        Inherits ViewOptions
        Private _editable As Boolean = True
        Private _readOnly As Boolean
        Public Property AutoExpandAllGroups As Boolean
        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                _editable = value
                Notify()
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                Notify()
            End Set
        End Property
    End Class

    Public Class GridOptionsSelection
        Inherits ViewOptions
        Private _multi As Boolean
        Private _mode As GridMultiSelectMode
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property MultiSelect As Boolean
            Get
                Return _multi
            End Get
            Set(value As Boolean)
                _multi = value
                Notify()
            End Set
        End Property
        Public Property MultiSelectMode As GridMultiSelectMode
            Get
                Return _mode
            End Get
            Set(value As GridMultiSelectMode)
                _mode = value
                Notify()
            End Set
        End Property
    End Class

    Public Class GridOptionsView
        Inherits ViewOptions
        Private _autoWidth As Boolean = True
        Public Property ColumnHeaderAutoHeight As DefaultBoolean = DefaultBoolean.Default
        ''' <summary>
        ''' These view options, including ShowFooter and ShowGroupPanel, are only stored in this
        ''' stub and change nothing on screen; only ColumnAutoWidth reaches the DataGridView, unlike
        ''' DevExpress, where each of them changes what the grid draws.
        ''' </summary>
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property RowAutoHeight As Boolean
        Public Property ShowFooter As Boolean
        Public Property ShowGroupExpandCollapseButtons As Boolean = True
        Public Property ShowGroupPanel As Boolean = True
        Public Property ColumnAutoWidth As Boolean
            Get
                Return _autoWidth
            End Get
            Set(value As Boolean)
                _autoWidth = value
                Notify()
            End Set
        End Property
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowSort As Boolean = True
    End Class

    Public Class GridOptionsMenu
        Public Property EnableFooterMenu As Boolean = True
        Public Property EnableGroupPanelMenu As Boolean = True
    End Class

    Public Class GridOptionsNavigation
        Public Property EnterMoveNextColumn As Boolean
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property ViewCaption As New AppearanceObject
    End Class

    ''' <summary>
    ''' Rows and columns of the bound table shown in the grid control's DataGridView. Row handles are the
    ''' rows' places in the shown order (0 .. DataRowCount-1).
    ''' </summary>
    Public Class GridView
        Inherits BaseView
        Private Const SelectColumn As String = "__select"
        Private _data As DataView
        Private _focused As Integer = XtraGrid.GridControl.InvalidRowHandle
        Private _focusedRow As DataRow
        Private _sync As Boolean
        Private _editorText As String
        Private ReadOnly _selected As New HashSet(Of DataRow)
        Private _cellButton As Button
        Private _cellEditors As New Dictionary(Of RepositoryItemButtonEdit, ButtonEdit)

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property SortInfo As New GridColumnSortInfoCollection
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property Appearance As New GridViewAppearances
        ''' <summary>
        ''' BorderStyle, FocusRectStyle, the row, indicator and indent sizes and ViewCaption are
        ''' only stored here and never drawn, unlike DevExpress, where they shape the view's
        ''' painting.
        ''' </summary>
        Public Property BorderStyle As XtraEditors.Controls.BorderStyles
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property ColumnPanelRowHeight As Integer
        Public Property IndicatorWidth As Integer
        Public Property LevelIndent As Integer
        Public Property PreviewIndent As Integer
        Public Property ViewCaption As String = ""
        Public Property ViewCaptionHeight As Integer

        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CustomColumnDisplayText As CustomColumnDisplayTextEventHandler
        Public Event FocusedRowObjectChanged As FocusedRowObjectChangedEventHandler
        Public Event RowStyle As RowStyleEventHandler
        Public Event SelectionChanged As Data.SelectionChangedEventHandler
        Public Event KeyDown As KeyEventHandler

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            OptionsBehavior.Changed = AddressOf ApplyOptions
            OptionsSelection.Changed = AddressOf ColumnsChanged
            OptionsView.Changed = AddressOf ApplyOptions
        End Sub

        Private ReadOnly Property Grid As DataGridView
            Get
                Return GridControl?.InnerGrid
            End Get
        End Property

#Region "Binding and shown columns"
        Protected Overrides Sub Attach(grid As GridControl)
            Dim g = grid.InnerGrid
            g.EnterMovesNext = Function() OptionsNavigation.EnterMoveNextColumn
            AddHandler g.CellFormatting, AddressOf GridCellFormatting
            AddHandler g.CellParsing, AddressOf GridCellParsing
            AddHandler g.EditingControlShowing, Sub(s, e) _editorText = e.Control.Text
            AddHandler g.CellValueChanged, AddressOf GridCellValueChanged
            AddHandler g.CurrentCellChanged, AddressOf GridCurrentCellChanged
            AddHandler g.DataBindingComplete, Sub()
                                                  ShowFocus()
                                                  ShowChecks()
                                              End Sub
            AddHandler g.DataError, Sub(s, e) e.ThrowException = False
            AddHandler g.KeyDown, AddressOf GridKeyDown
            AddHandler g.CellContentClick, AddressOf GridCellContentClick
            AddHandler g.ColumnHeaderMouseClick, AddressOf GridHeaderClick
            AddHandler g.ColumnWidthChanged, Sub(s, e)
                                                 Dim c = TryCast(e.Column.Tag, GridColumn)
                                                 If c IsNot Nothing Then c.Width = e.Column.Width
                                                 PlaceCellButton()
                                             End Sub
            AddHandler g.Scroll, Sub() PlaceCellButton()
            AddHandler g.Resize, Sub() PlaceCellButton()
            If grid.DataSource IsNot Nothing Then Bind() Else ColumnsChanged()
        End Sub

        Public Overrides Sub EndInit()
            MyBase.EndInit()
            ColumnsChanged()
        End Sub

        ''' <summary>Shows GridControl.DataSource (a DataTable, DataView or DataSet) and focuses its first row.</summary>
        Friend Sub Bind()
            If Grid Is Nothing Then Return
            Dim source = GridControl.DataSource
            If TypeOf source Is DataSet AndAlso CType(source, DataSet).Tables.Count > 0 Then source = CType(source, DataSet).Tables(0)
            If TypeOf source Is DataTable Then
                ' A new DataView is wrapped around the table, so any Sort or RowFilter set on the
                ' table's DefaultView is not seen here. DevExpress binds a DataTable through its
                ' IListSource list, which is the DefaultView, so that view's filter and sort do
                ' apply there.
                _data = New DataView(CType(source, DataTable))
            Else
                _data = TryCast(source, DataView)
            End If
            _selected.Clear()
            If _data IsNot Nothing Then
                If Columns.Count = 0 Then
                    For Each dc As DataColumn In _data.Table.Columns
                        Columns.Add(New GridColumn With {.FieldName = dc.ColumnName, .Caption = dc.ColumnName, .Visible = True})
                    Next
                End If
                ' SortInfo is read only while binding, so entries added after DataSource is set
                ' sort nothing until the next Bind. In DevExpress, changing SortInfo re-sorts the
                ' view at once.
                Dim sorts = SortInfo.Where(Function(s) _data.Table.Columns.Contains(s.Column.FieldName)).
                    Select(Function(s) "[" & s.Column.FieldName & "]" & If(s.SortOrder = Data.ColumnSortOrder.Descending, " DESC", ""))
                If sorts.Any() Then _data.Sort = String.Join(",", sorts)
            End If
            _sync = True
            Try
                Grid.DataSource = Nothing
                ColumnsChanged()
                Grid.DataSource = _data
            Finally
                _sync = False
            End Try
            _focusedRow = Nothing
            SetFocus(If(DataRowCount > 0, 0, XtraGrid.GridControl.InvalidRowHandle), True)
        End Sub

        ''' <summary>Rebuilds the DataGridView's columns from Columns (visible ones, by VisibleIndex).</summary>
        Friend Sub ColumnsChanged()
            If Grid Is Nothing OrElse Initializing Then Return
            Dim wasSync = _sync
            _sync = True
            Try
                Dim source = Grid.DataSource
                Grid.DataSource = Nothing
                Grid.Columns.Clear()
                If OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect Then
                    Grid.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = SelectColumn, .HeaderText = "", .Width = 28, .ReadOnly = True, .AutoSizeMode = DataGridViewAutoSizeColumnMode.None, .SortMode = DataGridViewColumnSortMode.NotSortable})
                End If
                For Each c In Columns.Where(Function(x) x.Visible).OrderBy(Function(x) x.VisibleIndex).ToList()
                    Dim shown As DataGridViewColumn
                    If TypeOf c.ColumnEdit Is RepositoryItemCheckEdit Then
                        shown = New DataGridViewCheckBoxColumn
                    Else
                        shown = New DataGridViewTextBoxColumn
                    End If
                    shown.DataPropertyName = c.FieldName
                    shown.Name = If(c.Name <> "", c.Name, c.FieldName)
                    shown.HeaderText = c.HeaderText
                    shown.Tag = c
                    If c.Width > 0 Then shown.Width = c.Width
                    shown.SortMode = If(OptionsCustomization.AllowSort, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
                    Grid.Columns.Add(shown)
                    c.Shown = shown
                Next
                For Each c In Columns.Where(Function(x) Not x.Visible)
                    c.Shown = Nothing
                Next
                ApplyOptions()
                Grid.DataSource = source
            Finally
                _sync = wasSync
            End Try
            ShowFocus()
            ShowChecks()
        End Sub

        Private Sub ApplyOptions()
            If Grid Is Nothing Then Return
            Dim editable = OptionsBehavior.Editable AndAlso Not OptionsBehavior.ReadOnly
            Grid.ReadOnly = Not editable
            Grid.SelectionMode = If(editable, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
            ' The DataGridView's own multi-row selection is always off. Several rows can be
            ' selected only through the _selected set, by code or through the check column. In
            ' DevExpress, MultiSelect in row-select mode also lets the user select rows with Ctrl
            ' and Shift clicks.
            Grid.MultiSelect = False
            For Each dc As DataGridViewColumn In Grid.Columns
                Dim c = TryCast(dc.Tag, GridColumn)
                If c IsNot Nothing Then dc.ReadOnly = Not editable OrElse Not c.OptionsColumn.AllowEdit
            Next
            Grid.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
        End Sub

        Private Function ColumnOf(fieldName As String) As GridColumn
            Dim c = Columns(fieldName)
            Return If(c, New GridColumn With {.FieldName = fieldName})
        End Function
#End Region

#Region "Rows and cells"
        Public ReadOnly Property DataRowCount As Integer
            Get
                Return If(_data Is Nothing, 0, _data.Count)
            End Get
        End Property

        ''' <summary>
        ''' This is a plain stored value, so setting it groups nothing, unlike DevExpress, where
        ''' GroupCount groups the view by that many of its first sorted columns.
        ''' </summary>
        Public Property GroupCount As Integer

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            If _data Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= _data.Count Then Return Nothing
            Return _data(rowHandle).Row
        End Function

        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(_focused)
        End Function

        ''' <summary>The cell's value (DBNull for an empty cell), or Nothing without such a row or field.</summary>
        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim r = GetDataRow(rowHandle)
            If r Is Nothing OrElse Not r.Table.Columns.Contains(fieldName) Then Return Nothing
            Return r(fieldName)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            Return GetRowCellValue(rowHandle, column.FieldName)
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(_focused, fieldName)
        End Function

        ''' <summary>Writes a cell and raises CellValueChanged as a user's edit does.</summary>
        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            Dim r = GetDataRow(rowHandle)
            If r Is Nothing OrElse Not r.Table.Columns.Contains(fieldName) Then Return
            Dim dc = r.Table.Columns(fieldName)
            If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso dc.DataType IsNot GetType(String)) Then value = DBNull.Value
            r(fieldName) = value
            Grid?.InvalidateRow(rowHandle)
            ' An open editor of that cell shows the value set by code and posts nothing of its own.
            If Grid IsNot Nothing AndAlso Grid.IsCurrentCellInEditMode AndAlso Grid.CurrentCell.RowIndex = rowHandle AndAlso Grid.CurrentCell.OwningColumn.DataPropertyName = fieldName Then
                Grid.RefreshEdit()
                _editorText = Grid.EditingControl?.Text
            End If
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, ColumnOf(fieldName), r(fieldName)))
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            SetRowCellValue(rowHandle, column.FieldName, value)
        End Sub

        Public Sub SetFocusedRowCellValue(fieldName As String, value As Object)
            SetRowCellValue(_focused, fieldName, value)
        End Sub

        ''' <summary>Adds an empty row to the bound table and focuses it.</summary>
        Public Sub AddNewRow()
            If _data Is Nothing Then Return
            PostEditor()
            Dim r = _data.Table.NewRow()
            ' The empty row goes into the bound table at once and gets an ordinary row handle from
            ' its place in the sorted view. In DevExpress, AddNewRow instead focuses a new-item
            ' row with its own special handle, and that row reaches the data source only when it
            ' is committed.
            _data.Table.Rows.Add(r)
            For i = 0 To _data.Count - 1
                If _data(i).Row Is r Then
                    FocusedRowHandle = i
                    Exit For
                End If
            Next
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            Dim r = GetDataRow(rowHandle)
            If r Is Nothing Then Return
            Grid?.CancelEdit()
            _selected.Remove(r)
            r.Delete()
            SetFocus(Math.Min(_focused, DataRowCount - 1), False)
        End Sub

        ''' <summary>Commits the cell being edited (raising CellValueChanged) and ends row edits.</summary>
        Public Sub PostEditor()
            If Grid IsNot Nothing AndAlso Grid.IsCurrentCellInEditMode Then Grid.EndEdit()
        End Sub

        Public Sub UpdateCurrentRow()
            PostEditor()
            If _data Is Nothing Then Return
            For Each v As DataRowView In _data
                If v.IsEdit Then v.EndEdit()
            Next
        End Sub

        ''' <summary>
        ''' This does nothing, because this view never groups rows; in DevExpress, it expands every
        ''' group row.
        ''' </summary>
        Public Sub ExpandAllGroups()
        End Sub

        Public Sub ClearColumnsFilter()
            If _data IsNot Nothing Then _data.RowFilter = ""
        End Sub

        Public Sub Focus()
            Grid?.Focus()
        End Sub
#End Region

#Region "Focus"
        Public Property FocusedRowHandle As Integer
            Get
                Return _focused
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < DataRowCount Then SetFocus(value, False)
            End Set
        End Property

        Private Sub SetFocus(handle As Integer, always As Boolean)
            If handle < 0 Then handle = XtraGrid.GridControl.InvalidRowHandle
            _focused = handle
            ShowFocus()
            Dim row = GetDataRow(handle)
            If row IsNot _focusedRow OrElse always Then
                _focusedRow = row
                RaiseEvent FocusedRowObjectChanged(Me, New FocusedRowObjectChangedEventArgs(handle))
            End If
        End Sub

        ''' <summary>Moves the DataGridView's current cell to the focused row.</summary>
        Private Sub ShowFocus()
            Dim g = Grid
            If g Is Nothing OrElse _sync Then Return
            If _focused < 0 OrElse _focused >= g.Rows.Count OrElse g.Columns.Count = 0 Then Return
            If g.CurrentCell IsNot Nothing AndAlso g.CurrentCell.RowIndex = _focused Then Return
            Dim col = g.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(c) c.Visible AndAlso c.Name <> SelectColumn)
            If col Is Nothing Then Return
            _sync = True
            Try
                g.CurrentCell = g(col.Index, _focused)
            Catch ex As InvalidOperationException
            Finally
                _sync = False
            End Try
            PlaceCellButton()
        End Sub

        Private Sub GridCurrentCellChanged(sender As Object, e As EventArgs)
            PlaceCellButton()
            If _sync OrElse Grid.CurrentCell Is Nothing Then Return
            If Grid.CurrentCell.RowIndex <> _focused Then SetFocus(Grid.CurrentCell.RowIndex, False)
        End Sub
#End Region

#Region "Selection"
        Private ReadOnly Property CheckSelect As Boolean
            Get
                Return OptionsSelection.MultiSelect
            End Get
        End Property

        Public Function IsRowSelected(rowHandle As Integer) As Boolean
            If Not CheckSelect Then Return rowHandle = _focused AndAlso rowHandle >= 0
            Dim r = GetDataRow(rowHandle)
            Return r IsNot Nothing AndAlso _selected.Contains(r)
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        Public Function GetSelectedRows() As Integer()
            Return Enumerable.Range(0, DataRowCount).Where(Function(h) IsRowSelected(h)).ToArray()
        End Function

        Public Sub SelectRow(rowHandle As Integer)
            ChangeSelection(rowHandle, True)
        End Sub

        Public Sub SelectAll()
            If _data Is Nothing Then Return
            For h = 0 To DataRowCount - 1
                _selected.Add(GetDataRow(h))
            Next
            ShowChecks()
            RaiseEvent SelectionChanged(Me, New Data.SelectionChangedEventArgs())
        End Sub

        Public Sub ClearSelection()
            _selected.Clear()
            ShowChecks()
            RaiseEvent SelectionChanged(Me, New Data.SelectionChangedEventArgs())
        End Sub

        Private Sub ChangeSelection(rowHandle As Integer, add As Boolean)
            Dim r = GetDataRow(rowHandle)
            If r Is Nothing OrElse _selected.Contains(r) = add Then Return
            If add Then _selected.Add(r) Else _selected.Remove(r)
            ShowChecks()
            RaiseEvent SelectionChanged(Me, New Data.SelectionChangedEventArgs())
        End Sub

        ''' <summary>Ticks the check column's cells of the selected rows.</summary>
        Private Sub ShowChecks()
            Dim g = Grid
            If g Is Nothing OrElse Not g.Columns.Contains(SelectColumn) Then Return
            Dim wasSync = _sync
            _sync = True
            For i = 0 To Math.Min(g.Rows.Count, DataRowCount) - 1
                g(SelectColumn, i).Value = IsRowSelected(i)
            Next
            _sync = wasSync
        End Sub

        Private Sub GridCellContentClick(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso Grid.Columns(e.ColumnIndex).Name = SelectColumn Then
                ChangeSelection(e.RowIndex, Not IsRowSelected(e.RowIndex))
            End If
        End Sub

        Private Sub GridHeaderClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            If Grid.Columns(e.ColumnIndex).Name <> SelectColumn Then Return
            If SelectedRowsCount = DataRowCount Then ClearSelection() Else SelectAll()
        End Sub
#End Region

#Region "Display and edits"
        Private Sub GridCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            ' RowStyle is raised once per formatted cell, not once per row, and only the back and
            ' fore colors it sets are applied. In DevExpress, the event is raised per row and the
            ' rest of the appearance, such as the font, is honoured too.
            If RowStyleEvent IsNot Nothing Then
                Dim rs As New RowStyleEventArgs(e.RowIndex)
                RaiseEvent RowStyle(Me, rs)
                If rs.Appearance.Options.UseBackColor Then e.CellStyle.BackColor = rs.Appearance.BackColor
                If rs.Appearance.Options.UseForeColor Then e.CellStyle.ForeColor = rs.Appearance.ForeColor
            End If
            Dim dc = Grid.Columns(e.ColumnIndex)
            Dim c = TryCast(dc.Tag, GridColumn)
            If c Is Nothing OrElse TypeOf dc Is DataGridViewCheckBoxColumn Then Return
            Dim value = GetRowCellValue(e.RowIndex, c.FieldName)
            Dim text = c.GetDisplayText(value)
            If CustomColumnDisplayTextEvent IsNot Nothing Then
                Dim a As New CustomColumnDisplayTextEventArgs(c, value, text)
                RaiseEvent CustomColumnDisplayText(Me, a)
                text = a.DisplayText
            End If
            e.Value = text
            e.FormattingApplied = True
        End Sub

        ''' <summary>Reads typed numbers and dates in the current culture; an empty cell becomes DBNull.</summary>
        Private Sub GridCellParsing(sender As Object, e As DataGridViewCellParsingEventArgs)
            Dim t = e.DesiredType
            Dim s = If(e.Value, "").ToString().Trim()
            If t Is GetType(String) OrElse t Is GetType(Boolean) Then Return
            If s = "" Then
                e.Value = DBNull.Value
            ElseIf t Is GetType(Date) Then
                Dim d As Date
                If Not Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return
                e.Value = d
            Else
                Dim n As Decimal
                If Not Decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, n) Then Return
                e.Value = Convert.ChangeType(n, t, CultureInfo.InvariantCulture)
            End If
            e.ParsingApplied = True
        End Sub

        Private Sub GridCellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
            If _sync OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            ' An in-place editor that the user did not edit posts nothing.
            If Grid.IsCurrentCellInEditMode AndAlso Grid.EditingControl IsNot Nothing AndAlso Grid.EditingControl.Text = _editorText Then Return
            Dim c = TryCast(Grid.Columns(e.ColumnIndex).Tag, GridColumn)
            If c Is Nothing Then Return
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(e.RowIndex, c, GetRowCellValue(e.RowIndex, c.FieldName)))
        End Sub

        Private Sub GridKeyDown(sender As Object, e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
            If Not e.Handled AndAlso e.KeyCode = Keys.F4 AndAlso CellButtonItem() IsNot Nothing Then
                PressCellButton()
                e.Handled = True
            End If
        End Sub

        ''' <summary>The button editor of the focused cell's column when the cell can be edited.</summary>
        Private Function CellButtonItem() As RepositoryItemButtonEdit
            Dim g = Grid
            If g Is Nothing OrElse g.CurrentCell Is Nothing OrElse g.ReadOnly Then Return Nothing
            Dim c = TryCast(g.Columns(g.CurrentCell.ColumnIndex).Tag, GridColumn)
            If c Is Nothing OrElse Not c.OptionsColumn.AllowEdit Then Return Nothing
            Dim item = TryCast(c.ColumnEdit, RepositoryItemButtonEdit)
            If item Is Nothing OrElse TypeOf item Is RepositoryItemLookUpEdit OrElse TypeOf item Is RepositoryItemComboBox OrElse TypeOf item Is RepositoryItemDateEdit Then Return Nothing
            Return item
        End Function

        ''' <summary>
        ''' Presses the first button of the focused cell's button editor, as the cell's "…" button and F4 do:
        ''' the repository item raises ButtonClick with an editor holding the cell's value as sender.
        ''' </summary>
        Public Sub PressCellButton()
            Dim item = CellButtonItem()
            If item Is Nothing OrElse item.Buttons.Count = 0 Then Return
            Dim editor As ButtonEdit = Nothing
            If Not _cellEditors.TryGetValue(item, editor) Then
                editor = New ButtonEdit With {.Name = item.Name}
                _cellEditors(item) = editor
            End If
            Dim c = CType(Grid.Columns(Grid.CurrentCell.ColumnIndex).Tag, GridColumn)
            editor.EditValue = GetRowCellValue(_focused, c.FieldName)
            ' The sender is a detached ButtonEdit kept for each repository item, filled with the
            ' cell's current value. A handler that sets its EditValue therefore changes only that
            ' editor and not the cell. In DevExpress, the sender is the cell's active in-place
            ' editor, whose value goes back to the cell when it is posted.
            item.RaiseButtonClick(editor, New XtraEditors.Controls.ButtonPressedEventArgs(item.Buttons(0)))
        End Sub

        ''' <summary>Puts a "…" button at the right of the focused cell when its column has a button editor.</summary>
        Private Sub PlaceCellButton()
            Dim g = Grid
            If g Is Nothing Then Return
            If _cellButton Is Nothing Then
                _cellButton = New Button With {.Image = ButtonEdit.Glyph(XtraEditors.Controls.ButtonPredefines.Ellipsis), .Width = 20, .Visible = False, .TabStop = False}
                AddHandler _cellButton.Click, Sub() PressCellButton()
                g.Controls.Add(_cellButton)
            End If
            If CellButtonItem() Is Nothing Then
                _cellButton.Visible = False
                Return
            End If
            Dim rect = g.GetCellDisplayRectangle(g.CurrentCell.ColumnIndex, g.CurrentCell.RowIndex, False)
            If rect.Width = 0 Then
                _cellButton.Visible = False
                Return
            End If
            _cellButton.SetBounds(rect.Right - 20, rect.Top, 20, rect.Height)
            _cellButton.Visible = True
            _cellButton.BringToFront()
        End Sub
#End Region

#Region "Column tools and layout"
        Public Sub BestFitColumns()
            Dim g = Grid
            If g Is Nothing Then Return
            g.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            g.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        End Sub

        ''' <summary>A small window listing the columns; ticking one shows it.</summary>
        Public Sub ShowCustomization()
            Dim f As New Form With {.Text = "Sütun Seçimi", .Size = New Size(220, 320), .FormBorderStyle = FormBorderStyle.SizableToolWindow, .StartPosition = FormStartPosition.CenterParent, .ShowInTaskbar = False}
            Dim list As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
            Dim cols = Columns.Where(Function(c) c.OptionsColumn.ShowInCustomizationForm).ToList()
            For Each c In cols
                list.Items.Add(c.HeaderText, c.Visible)
            Next
            AddHandler list.ItemCheck, Sub(s, e) cols(e.Index).Visible = (e.NewValue = CheckState.Checked)
            f.Controls.Add(list)
            f.Show(GridControl?.FindForm())
        End Sub

        ''' <summary>Writes the columns' order, width and visibility as XML.</summary>
        Public Sub SaveLayoutToXml(path As String)
            SyncShownLayout()
            ' Only each column's Name, FieldName, VisibleIndex and Width are written, under a
            ' Layout root. DevExpress's SaveLayoutToXml writes its own, much fuller layout format,
            ' so files from one cannot be restored by the other. RestoreLayoutFromXml below
            ' matches a column only when both Name and FieldName agree.
            Dim doc As New XDocument(New XElement("Layout", Columns.Select(Function(c) New XElement("Column",
                New XAttribute("Name", c.Name), New XAttribute("FieldName", c.FieldName), New XAttribute("VisibleIndex", c.VisibleIndex), New XAttribute("Width", c.Width)))))
            doc.Save(path)
        End Sub

        Public Sub RestoreLayoutFromXml(path As String)
            Dim doc = XDocument.Load(path)
            Initializing = True
            Try
                For Each x In doc.Root.Elements("Column")
                    Dim c = Columns.FirstOrDefault(Function(k) k.Name = x.@Name AndAlso k.FieldName = x.@FieldName)
                    If c Is Nothing Then Continue For
                    c.VisibleIndex = CInt(x.@VisibleIndex)
                    c.Width = CInt(x.@Width)
                Next
            Finally
                Initializing = False
            End Try
            ColumnsChanged()
        End Sub

        ''' <summary>Takes the order a user dragged the columns into.</summary>
        Private Sub SyncShownLayout()
            If Grid Is Nothing Then Return
            Dim shown = Columns.Where(Function(c) c.Shown IsNot Nothing).OrderBy(Function(c) c.Shown.DisplayIndex).ToList()
            Initializing = True
            For i = 0 To shown.Count - 1
                shown(i).VisibleIndex = i
            Next
            Initializing = False
        End Sub
#End Region
    End Class
End Namespace
